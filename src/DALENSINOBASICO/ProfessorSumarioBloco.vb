' Maps rows of the dbo table P_ProfessorSumarioBlocos, reached through the
' SubSonicProviderEnsinoBasico provider, to ActiveRecord objects and to lists of them. Every
' constructor and the Schema property go through SetSQLProps, and GetTableSchema builds the shared
' table definition only once. The typed properties then read and write values under the names in
' the Columns structure, while the Column accessors at the end pick schema columns by position, so
' both rely on the column order fixed in GetTableSchema. Nullable columns appear as plain Integer
' or DateTime values, each with a separate HasValue flag. Static Insert and Update build a record
' from parameters and save it under the current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' Strongly-typed collection for the ProfessorSumarioBloco class.
	''' </summary>
	<Serializable()> _
	Public Class ProfessorSumarioBlocoCollection
		Inherits ActiveList(Of ProfessorSumarioBloco, ProfessorSumarioBlocoCollection)
		Public Sub New()
			
		End Sub
		
		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>ProfessorSumarioBlocoCollection</returns>
		Public Function Filter() As ProfessorSumarioBlocoCollection
			' Walks from the last index down to the first, so removing the current item never
			' shifts an index still to be visited.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As ProfessorSumarioBloco = Me(i)
				' The wheres are applied in turn and one failed where is enough to drop the item,
				' so together they act as an AND.
				For Each where As SubSonic.Where In Me.wheres
					' isMatch becomes True when the item fails a where, and True means the item is
					' removed.
					Dim isMatch As Boolean = False
					' The lookup is by property name and ignores case, so a where may give either
					' the property spelling, such as Fk_ProfessorSumario, or the database column
					' spelling FK_ProfessorSumario.
					Dim propertyInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					' Each where must name a public instance property; otherwise propertyInfo is
					' Nothing and reading CanRead here throws.
					If propertyInfo.CanRead Then
						Dim propertyValue As Object = propertyInfo.GetValue(item, Nothing)
						' Only Equals is evaluated; a where with any other comparison leaves
						' isMatch False and never removes an item.
						Select Case where.Comparison
							Case SubSonic.Comparison.Equals
								' Object.Equals compares boxed values by type as well as value: an
								' Integer property holding 5 against a where value of 5 as Long
								' counts as unequal, and a null foreign key reads as 0, so a where
								' value of Nothing removes that item.
								If Not Object.Equals(propertyValue, where.ParameterValue) Then
									isMatch = True
								End If
						End Select
					End If
					If isMatch Then
						' Exit For stops checking further wheres for an item that has already left
						' the list.
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			' The same instance is returned after pruning, so calls can chain; the removed items
			' are not kept anywhere.
			Return Me
		End Function
		
	End Class

	''' <summary>
	''' An ActiveRecord class which can be used as a quick reference for querying and Poco object.
	''' This class can then converted by using the inbuilt ToList of ActiveList or ToArray.
	''' </summary>
	<Serializable()> _
	Public Class ProfessorSumarioBloco
		Inherits ActiveRecord(Of ProfessorSumarioBloco)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds an unsaved record with the values from SetDefaults and marks it new, so the first
		''' Save inserts it.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' With useDatabaseDefaults False no defaults are applied at all; with True, ForceDefaults
		''' is used in place of SetDefaults.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads the row whose primary key equals keyID; no MarkNew call is made here.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' columnName takes the database spelling, for example Columns.Fk_ProfessorSumario.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor calls this first, so the shared schema exists before any column value
		''' is read or set.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
				
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema on first access, so static members such as CreateQuery work before any
		''' instance exists.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
		Private Shared Sub GetTableSchema()
            ' This guard makes the build run once per type; later calls go straight past it.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("P_ProfessorSumarioBlocos", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkProfessorSumarioBlocos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkProfessorSumarioBlocos.ColumnName = "PK_ProfessorSumarioBlocos"
                colvarPkProfessorSumarioBlocos.DataType = DbType.Int32
                colvarPkProfessorSumarioBlocos.MaxLength = 0
                ' The key is generated by the database, which is why Insert never sets it.
                colvarPkProfessorSumarioBlocos.AutoIncrement = True
                colvarPkProfessorSumarioBlocos.IsNullable = False
                colvarPkProfessorSumarioBlocos.IsPrimaryKey = True
                colvarPkProfessorSumarioBlocos.IsForeignKey = False
                colvarPkProfessorSumarioBlocos.IsReadOnly = False
                schema.Columns.Add(colvarPkProfessorSumarioBlocos)

                Dim colvarFkProfessorSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkProfessorSumario.ColumnName = "FK_ProfessorSumario"
                colvarFkProfessorSumario.DataType = DbType.Int32
                colvarFkProfessorSumario.MaxLength = 0
                colvarFkProfessorSumario.AutoIncrement = False
                colvarFkProfessorSumario.IsNullable = True
                colvarFkProfessorSumario.IsPrimaryKey = False
                ' Both FK columns are declared with IsForeignKey False, so the schema records no
                ' relation for them.
                colvarFkProfessorSumario.IsForeignKey = False
                colvarFkProfessorSumario.IsReadOnly = False
                schema.Columns.Add(colvarFkProfessorSumario)

                Dim colvarFkTempoLectivoTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkTempoLectivoTurma.ColumnName = "FK_TempoLectivoTurma"
                colvarFkTempoLectivoTurma.DataType = DbType.Int32
                colvarFkTempoLectivoTurma.MaxLength = 0
                colvarFkTempoLectivoTurma.AutoIncrement = False
                colvarFkTempoLectivoTurma.IsNullable = True
                colvarFkTempoLectivoTurma.IsPrimaryKey = False
                colvarFkTempoLectivoTurma.IsForeignKey = False
                colvarFkTempoLectivoTurma.IsReadOnly = False
                schema.Columns.Add(colvarFkTempoLectivoTurma)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                ' MaxLength 50 is set on each of the three AnsiString columns: CreatedBy,
                ' ModifiedBy and SumarioAulasConjuntas.
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                Dim colvarSumarioAulasConjuntas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarSumarioAulasConjuntas.ColumnName = "SumarioAulasConjuntas"
                colvarSumarioAulasConjuntas.DataType = DbType.AnsiString
                colvarSumarioAulasConjuntas.MaxLength = 50
                colvarSumarioAulasConjuntas.AutoIncrement = False
                colvarSumarioAulasConjuntas.IsNullable = True
                colvarSumarioAulasConjuntas.IsPrimaryKey = False
                colvarSumarioAulasConjuntas.IsForeignKey = False
                colvarSumarioAulasConjuntas.IsReadOnly = False
                schema.Columns.Add(colvarSumarioAulasConjuntas)

                ' The order of the Add calls above fixes positions 0 to 7, which the column
                ' accessors at the end of the class use.
                BaseSchema = schema
                ' Add supported providers to the schema
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_ProfessorSumarioBlocos", schema)
            End If
        End Sub
		
		''' <summary>
		''' Goes through Schema, so the query always receives a built table definition.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
				
		#End Region
		
		#Region "Props"
		<XmlAttribute("Pk_ProfessorSumarioBlocos")> _
		Public Property Pk_ProfessorSumarioBlocos() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorSumarioBlocos)
			End Get
			Set
				SetColumnValue(Columns.Pk_ProfessorSumarioBlocos, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_ProfessorSumario")> _
		Public Property Fk_ProfessorSumario() As Integer
			Get
				' A database null comes back as Nothing, and returning Nothing from an Integer
				' getter yields 0, so a null and a stored 0 read the same here; only
				' Fk_ProfessorSumarioHasValue tells them apart.
				Dim varValue As Integer? = GetColumnValue (Of Integer?)(Columns.Fk_ProfessorSumario)
				If Not varValue.HasValue Then
					Return Nothing
				Else
					Return varValue.Value
				End If
			End Get
			Set
				' The setter always stores a number; to write a null, set
				' Fk_ProfessorSumarioHasValue to False instead.
				SetColumnValue(Columns.Fk_ProfessorSumario, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_ProfessorSumarioHasValue() As Boolean
			Get
				If GetColumnValue (Of Integer?)(Columns.Fk_ProfessorSumario).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				Dim varValue As Integer? = GetColumnValue (Of Integer?)(Columns.Fk_ProfessorSumario)
				' False clears the column to null; True writes 0 only when the column is null, so
				' an existing value such as 7 stays as it is.
				If Not value Then
					SetColumnValue (Columns.Fk_ProfessorSumario, Nothing)
				ElseIf value And Not varValue.HasValue Then
					SetColumnValue (Columns.Fk_ProfessorSumario, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Fk_TempoLectivoTurma")> _
		Public Property Fk_TempoLectivoTurma() As Integer
			Get
				' Uses the same null-to-0 mapping as Fk_ProfessorSumario, so
				' Fk_TempoLectivoTurmaHasValue is the only way to see a null.
				Dim varValue As Integer? = GetColumnValue (Of Integer?)(Columns.Fk_TempoLectivoTurma)
				If Not varValue.HasValue Then
					Return Nothing
				Else
					Return varValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Fk_TempoLectivoTurma, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_TempoLectivoTurmaHasValue() As Boolean
			Get
				If GetColumnValue (Of Integer?)(Columns.Fk_TempoLectivoTurma).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				Dim varValue As Integer? = GetColumnValue (Of Integer?)(Columns.Fk_TempoLectivoTurma)
				' False writes null; True on a null column stores 0 and otherwise changes nothing.
				If Not value Then
					SetColumnValue (Columns.Fk_TempoLectivoTurma, Nothing)
				ElseIf value And Not varValue.HasValue Then
					SetColumnValue (Columns.Fk_TempoLectivoTurma, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim varValue As DateTime? = GetColumnValue (Of DateTime?)(Columns.CreatedOn)
				If Not varValue.HasValue Then
					' A null date reads as 1 January 1900; CreatedOnHasValue tells that apart from
					' a stored date of that same day.
					Return New DateTime(1900, 1, 1)
				Else
					Return varValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue (Of DateTime?)(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				Dim varValue As DateTime? = GetColumnValue (Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue (Columns.CreatedOn, Nothing)
				ElseIf value And Not varValue.HasValue Then
					' Setting True on a null column stores the same 1900-01-01 value that the
					' getter reports for null.
					SetColumnValue (Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' Strings need no HasValue flag, because a database null comes back as Nothing.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim varValue As DateTime? = GetColumnValue (Of DateTime?)(Columns.ModifiedOn)
				If Not varValue.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return varValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue (Of DateTime?)(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				Dim varValue As DateTime? = GetColumnValue (Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue (Columns.ModifiedOn, Nothing)
				ElseIf value And Not varValue.HasValue Then
					SetColumnValue (Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		<XmlAttribute("SumarioAulasConjuntas")> _
		Public Property SumarioAulasConjuntas() As String
			Get
				Return GetColumnValue(Of String)(Columns.SumarioAulasConjuntas)
			End Get
			Set
				SetColumnValue(Columns.SumarioAulasConjuntas, value)
			End Set
		End Property
		
		#End Region
		
		#Region "De-Typed Column Names"
		
        ''' <summary>
        ''' Column names as the database spells them, used as keys for GetColumnValue and
        ''' SetColumnValue; the key and foreign-key names differ from the property names only in
        ''' letter case.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_ProfessorSumarioBlocos As String = "PK_ProfessorSumarioBlocos"
            Public Shared Fk_ProfessorSumario As String = "FK_ProfessorSumario"
            Public Shared Fk_TempoLectivoTurma As String = "FK_TempoLectivoTurma"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared SumarioAulasConjuntas As String = "SumarioAulasConjuntas"

        End Structure
		
		#End Region
		
		
		''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_ProfessorSumario As Integer, ByVal varFk_TempoLectivoTurma As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varSumarioAulasConjuntas As String)
            ' Every property except the auto-increment key is set; because the FK parameters are
            ' plain Integers, a 0 is stored as 0 and never as null.
            Dim item As New ProfessorSumarioBloco()
            item.Fk_ProfessorSumario = varFk_ProfessorSumario
            item.Fk_TempoLectivoTurma = varFk_TempoLectivoTurma
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.SumarioAulasConjuntas = varSumarioAulasConjuntas
            ' Save receives the web request's user name when running under ASP.NET, and otherwise
            ' the name of the thread's current principal.
            If (System.Web.HttpContext.Current IsNot Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
		
		''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ProfessorSumarioBlocos As Integer, ByVal varFk_ProfessorSumario As Integer, ByVal varFk_TempoLectivoTurma As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varSumarioAulasConjuntas As String)
            Dim item As New ProfessorSumarioBloco()
            item.Pk_ProfessorSumarioBlocos = varPk_ProfessorSumarioBlocos
            item.Fk_ProfessorSumario = varFk_ProfessorSumario
            item.Fk_TempoLectivoTurma = varFk_TempoLectivoTurma
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.SumarioAulasConjuntas = varSumarioAulasConjuntas
            ' Marking the record as not new makes Save write an update against the given key
            ' rather than an insert; every column is overwritten with the values passed, including
            ' CreatedOn and CreatedBy.
            item.IsNew = False
            If (System.Web.HttpContext.Current IsNot Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
		
		#Region "Columns Struct"
		''' <summary>
		''' Index 0 is the first column added in GetTableSchema; reordering those Add calls would
		''' shift every accessor in this region.
		''' </summary>
		Public Shared ReadOnly Property Pk_ProfessorSumarioBlocosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ProfessorSumarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_TempoLectivoTurmaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property SumarioAulasConjuntasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		#End Region
		
	End Class

End Namespace
