' Maps the dbo M_ExameTransicao table to a SubSonic ActiveRecord class and a matching list class.
' The record class builds its table schema once, registers it with the
' SubSonicProviderEnsinoBasico provider, and its constructors, queries and column accessors all
' reach the table description through that shared schema. Typed properties read and write row
' values through GetColumnValue and SetColumnValue, keyed by the names in the nested Columns
' structure. They map nulls to fixed placeholder values and pair them with HasValue flags. Shared
' Insert and Update methods fill a fresh record from arguments and save it under the current
' user's name, while the list class prunes its loaded items in memory against its criteria.
Option Strict Off

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the ExameTransicao class.
	''' </summary>
    <Serializable()> _
	Public Class ExameTransicaoCollection
        Inherits ActiveList(Of ExameTransicao, ExameTransicaoCollection)
		Public Sub New()
		End Sub
		
		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>ExameTransicaoCollection</returns>
		Public Function Filter() As ExameTransicaoCollection
            ' Keeps only the items that satisfy every Equals criterion in wheres, and returns this
            ' same list rather than a copy. The index runs from the last item down to 0 so that
            ' removing item i leaves the positions of items still to visit unchanged. Counting
            ' upward would skip the element that slides into the freed slot. On an empty list the
            ' loop body never runs.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ExameTransicao = Me(i)
                ' Criteria are checked in order, and with no criteria at all nothing is removed.
                ' isMatch set to True marks the item as failing a criterion, which leads to its
                ' removal.
                For Each colWhere As SubSonic.Where In Me.wheres
                    Dim isMatch As Boolean = False
                    ' The criterion's column name is looked up as a public property name,
                    ' ignoring case, so both "Grau" and the database spelling "grau" find the
                    ' property.
                    Dim pi As PropertyInfo = item.GetType().GetProperty(colWhere.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    ' A property with no getter leaves isMatch False, so that criterion cannot
                    ' reject the item.
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only Comparison.Equals is evaluated; criteria with any other comparison
                        ' never remove an item.
                        Select Case colWhere.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares the boxed property value with the
                                ' parameter, so the types must agree. With criterion grau Equals
                                ' 2, an item whose Grau is 1 is removed and one whose Grau is 2
                                ' stays, while a Long 2 does not equal the Integer 2 and drops the
                                ' item. Nullable integer columns read as 0 here, so a criterion of
                                ' 0 keeps rows whose grau is null.
                                If Not Object.Equals(val, colWhere.ParameterValue) Then
                                    isMatch = True
                                End If
                        End Select
                    End If
                    If isMatch Then
                        ' Removes this item by reference. Exit For skips the remaining criteria,
                        ' since the item is already gone.
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
		
	End Class
	
	''' <summary>
	''' This is an ActiveRecord class which wraps the M_ExameTransicao table.
	''' </summary>
    <Serializable()> _
	Public Class ExameTransicao
        Inherits ActiveRecord(Of ExameTransicao)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Constructor for a new row: it ensures the shared schema exists, applies defaults through
		''' InitSetDefaults, then marks the record new so a later Save inserts it.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
        ''' <summary>
        ''' With True, ForceDefaults runs instead of SetDefaults; with False neither default step
        ''' runs. In both cases the record is then marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults = True Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

		
		''' <summary>
		''' Wraps SetDefaults for the constructors that share it; the useDatabaseDefaults
		''' constructor does not call it.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Sets defaults first and loads the row by primary key last, so loaded values replace the
		''' defaults. This constructor does not call MarkNew.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' Same order as the key constructor, but LoadByParam locates the row by the given column
		''' name and value.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor calls this first, so the shared schema exists before defaults are set
		''' or any column value is touched.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema on first access, so shared helpers such as CreateQuery and the column
		''' accessors work before any instance is constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property
		
				
		''' <summary>
		''' The build runs only while IsSchemaInitialized is False. The order of the Columns.Add
		''' calls below fixes each column's index, and the column accessor properties read those
		''' indexes by position.
		''' </summary>
		Private Shared Sub GetTableSchema() 
			If Not IsSchemaInitialized Then
				'Build the Schema object
				Dim schema As TableSchema.Table
				' The table is bound to the provider named SubSonicProviderEnsinoBasico. The
				' schema is registered under that same name at the end, so the two strings must
				' change together.
				schema = New TableSchema.Table("M_ExameTransicao", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName="dbo"
				'columns
				
				Dim colvarPkExameTransicao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Index 0 is the identity key: a non-null, auto-incremented Int32. Insert never
				' assigns it, and Update relies on it to target the row.
				colvarPkExameTransicao.ColumnName = "PK_ExameTransicao"
				colvarPkExameTransicao.DataType = DbType.Int32
				colvarPkExameTransicao.MaxLength = 0
				colvarPkExameTransicao.AutoIncrement = True
				colvarPkExameTransicao.IsNullable = False
				colvarPkExameTransicao.IsPrimaryKey = True
				colvarPkExameTransicao.IsForeignKey = False
				colvarPkExameTransicao.IsReadOnly = False
				schema.Columns.Add(colvarPkExameTransicao)
				
				Dim colvarFkDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Index 1 is a nullable Int32. IsForeignKey is False, so the schema declares no
				' relation for this column.
				colvarFkDisciplina.ColumnName = "FK_disciplina"
				colvarFkDisciplina.DataType = DbType.Int32
				colvarFkDisciplina.MaxLength = 0
				colvarFkDisciplina.AutoIncrement = False
				colvarFkDisciplina.IsNullable = True
				colvarFkDisciplina.IsPrimaryKey = False
				colvarFkDisciplina.IsForeignKey = False
				colvarFkDisciplina.IsReadOnly = False
				schema.Columns.Add(colvarFkDisciplina)
				
				Dim colvarGrau As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Column names here are lower case, and the Columns structure uses the same
				' spelling because property accessors look values up by these strings.
				colvarGrau.ColumnName = "grau"
				colvarGrau.DataType = DbType.Int32
				colvarGrau.MaxLength = 0
				colvarGrau.AutoIncrement = False
				colvarGrau.IsNullable = True
				colvarGrau.IsPrimaryKey = False
				colvarGrau.IsForeignKey = False
				colvarGrau.IsReadOnly = False
				schema.Columns.Add(colvarGrau)
				
				Dim colvarDia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDia.ColumnName = "dia"
				colvarDia.DataType = DbType.DateTime
				colvarDia.MaxLength = 0
				colvarDia.AutoIncrement = False
				colvarDia.IsNullable = True
				colvarDia.IsPrimaryKey = False
				colvarDia.IsForeignKey = False
				colvarDia.IsReadOnly = False
				schema.Columns.Add(colvarDia)
				
				Dim colvarHora As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarHora.ColumnName = "hora"
				' hora is stored as ANSI text of at most 10 characters, not as a time value.
				colvarHora.DataType = DbType.AnsiString
				colvarHora.MaxLength = 10
				colvarHora.AutoIncrement = False
				colvarHora.IsNullable = True
				colvarHora.IsPrimaryKey = False
				colvarHora.IsForeignKey = False
				colvarHora.IsReadOnly = False
				schema.Columns.Add(colvarHora)
				
				Dim colvarSala As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarSala.ColumnName = "sala"
				colvarSala.DataType = DbType.AnsiString
				' sala holds up to 255 ANSI characters.
				colvarSala.MaxLength = 255
				colvarSala.AutoIncrement = False
				colvarSala.IsNullable = True
				colvarSala.IsPrimaryKey = False
				colvarSala.IsForeignKey = False
				colvarSala.IsReadOnly = False
				schema.Columns.Add(colvarSala)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Indexes 6 to 11 hold the audit pairs CreatedOn/CreatedBy, ModifiedOn/ModifiedBy
				' and DeletedOn/DeletedBy. All are nullable, and each By column takes up to 250
				' ANSI characters.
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
				colvarCreatedBy.MaxLength = 250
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
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				schema.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				schema.Columns.Add(colvarDeletedBy)
				
				Dim colvarAnoLetivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Index 12 is the last column. A column added after it would take index 13 and
				' need its own accessor and Columns entry.
				colvarAnoLetivo.ColumnName = "anoLetivo"
				colvarAnoLetivo.DataType = DbType.Int32
				colvarAnoLetivo.MaxLength = 0
				colvarAnoLetivo.AutoIncrement = False
				colvarAnoLetivo.IsNullable = True
				colvarAnoLetivo.IsPrimaryKey = False
				colvarAnoLetivo.IsForeignKey = False
				colvarAnoLetivo.IsReadOnly = False
				schema.Columns.Add(colvarAnoLetivo)
				
				' Assigning BaseSchema is what the Schema property checks, so it stops rebuilding
				' from this point.
				BaseSchema = schema
				'Add this TableSchema to the Global Tables Dictionary
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_ExameTransicao",schema)
			End If
		End Sub
		
		''' <summary>
		''' Each call returns a new Query over this table's schema, so callers can build independent
		''' queries.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Dim qs As Query = New Query(Schema)
			Return qs
		End Function
		
		#End Region
		
		#Region "Props"
		  
		<XmlAttribute("Pk_ExameTransicao")> _
		Public Property Pk_ExameTransicao() As Integer
			Get
				' Read as a plain Integer with no null mapping, because the key column is declared
				' non-nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_ExameTransicao)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_ExameTransicao, value)
			End Set
		End Property
		
		  
		<XmlAttribute("Fk_Disciplina")> _
		Public Property Fk_Disciplina() As Integer
			Get
                ' A null FK_disciplina reads as 0, so this property cannot tell a stored 0 from
                ' null; Fk_DisciplinaHasValue makes that distinction.
                Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Disciplina)
                If Not columnValue.HasValue Then
                    Return 0
                Else
                    Return columnValue.Value
                End If
			End Get
			Set(value As Integer)
                ' Assigning any Integer, including 0, stores a real value, so
                ' Fk_DisciplinaHasValue becomes True afterwards.
                SetColumnValue(Columns.Fk_Disciplina, value)
			End Set
		End Property
		''' <summary>
		''' XmlIgnore keeps this flag out of serialized output; only the value attribute is written.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_DisciplinaHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_Disciplina) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				' Setting False clears the column to null. Setting True writes 0 only if the
				' column was null and otherwise leaves it alone. For example, with FK_disciplina
				' 7, True keeps 7 and False makes it null.
				Dim IsExistsValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Disciplina)
				If Not value Then
					SetColumnValue(Columns.Fk_Disciplina, Nothing)
				ElseIf value And IsExistsValue Is Nothing Then
					SetColumnValue(Columns.Fk_Disciplina, 0)
				End If
			End Set
		End Property
		
		  
		<XmlAttribute("Grau")> _
		Public Property Grau() As Integer
			Get
                ' Uses the same null-to-0 mapping as Fk_Disciplina; GrauHasValue tells a stored 0
                ' from null.
                Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Grau)
                If Not columnValue.HasValue Then
                    Return 0
                Else
                    Return columnValue.Value
                End If
			End Get
			Set(value As Integer)
                SetColumnValue(Columns.Grau, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property GrauHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Grau) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				' Same rules as the other flags: False clears grau, and True on a null column
				' writes 0.
				Dim IsExistsValue As Integer? = GetColumnValue(Of Integer?)(Columns.Grau)
				If Not value Then
					SetColumnValue(Columns.Grau, Nothing)
				ElseIf value And IsExistsValue Is Nothing Then
					SetColumnValue(Columns.Grau, 0)
				End If
			End Set
		End Property
		
		  
		<XmlAttribute("Dia")> _
		Public Property Dia() As DateTime
			Get
                ' A null dia reads as 1 January 1900 rather than failing, so check DiaHasValue
                ' before trusting the date.
                Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.Dia)
                If Not columnValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
			End Get
			Set(value As DateTime)
                SetColumnValue(Columns.Dia, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property DiaHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.Dia) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim IsExistsValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.Dia)
				If Not value Then
					SetColumnValue(Columns.Dia, Nothing)
				ElseIf value And IsExistsValue Is Nothing Then
					' Turning the flag on for a null dia writes 1 January 1900, the placeholder
					' the getter already returned. The visible value does not change, but the
					' column stops being null.
					SetColumnValue(Columns.Dia, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		  
		<XmlAttribute("Hora")> _
		Public Property Hora() As String
			Get
				' String columns pass values through unchanged, so a null hora stays Nothing, and
				' no HasValue companion exists for them.
				Return GetColumnValue(Of String)(Columns.Hora)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Hora, value)
			End Set
		End Property
		
		  
		<XmlAttribute("Sala")> _
		Public Property Sala() As String
			Get
				Return GetColumnValue(Of String)(Columns.Sala)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Sala, value)
			End Set
		End Property
		
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
                ' The audit dates follow the dia pattern: null reads as 1 January 1900, and the
                ' HasValue flag reveals the difference.
                Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not columnValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
			End Get
			Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				' True on a null CreatedOn stores 1 January 1900; False stores null.
				Dim IsExistsValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And IsExistsValue Is Nothing Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
                ' Uses the same 1900 placeholder as CreatedOn.
                Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not columnValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
			End Get
			Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim IsExistsValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And IsExistsValue Is Nothing Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		  
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		  
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
                ' A DeletedOn reading 1 January 1900 may be a null column, so DeletedOnHasValue is
                ' the test for whether a deletion date was stored.
                Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If Not columnValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
			End Get
			Set(value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				Dim IsExistsValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And IsExistsValue Is Nothing Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		  
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
		
		  
		<XmlAttribute("AnoLetivo")> _
		Public Property AnoLetivo() As Integer
			Get
                ' A null anoLetivo reads as 0, like the other nullable integers.
                Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLetivo)
                If Not columnValue.HasValue Then
                    Return 0
                Else
                    Return columnValue.Value
                End If
			End Get
			Set(value As Integer)
                SetColumnValue(Columns.AnoLetivo, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property AnoLetivoHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.AnoLetivo) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(value As Boolean)
				' False clears anoLetivo; True writes 0 only when the column was null.
				Dim IsExistsValue As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLetivo)
				If Not value Then
					SetColumnValue(Columns.AnoLetivo, Nothing)
				ElseIf value And IsExistsValue Is Nothing Then
					SetColumnValue(Columns.AnoLetivo, 0)
				End If
			End Set
		End Property
		
		#End Region
		
		#Region "ActiveRecord Support Methods"
		
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varFk_Disciplina as Integer,varGrau as Integer,varDia as DateTime,varHora as String,varSala as String,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String,varDeletedOn as DateTime,varDeletedBy as String,varAnoLetivo as Integer)
			' Every non-key column is assigned through the typed setters, so none of the integer
			' or date columns are saved as null. A caller passing 0 for varFk_Disciplina stores 0,
			' not null. The key is left to the database's auto-increment.
			Dim item As ExameTransicao = New ExameTransicao()
			
			item.Fk_Disciplina = varFk_Disciplina
			
			item.Grau = varGrau
			
			item.Dia = varDia
			
			item.Hora = varHora
			
			item.Sala = varSala
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
			item.AnoLetivo = varAnoLetivo
			
			' Save takes the user name from the web request when one exists, and otherwise from
			' the thread principal, whose Identity is read directly.
			If (System.Web.HttpContext.Current IsNot Nothing) Then 
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else 
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_ExameTransicao as Integer,varFk_Disciplina as Integer,varGrau as Integer,varDia as DateTime,varHora as String,varSala as String,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String,varDeletedOn as DateTime,varDeletedBy as String,varAnoLetivo as Integer)
			' Builds a detached record instead of loading the row, so every column is overwritten
			' with the arguments, including CreatedOn and CreatedBy. No current values are read
			' first.
			Dim item As ExameTransicao = New ExameTransicao()
			
				item.Pk_ExameTransicao = varPk_ExameTransicao
			
				item.Fk_Disciplina = varFk_Disciplina
			
				item.Grau = varGrau
			
				item.Dia = varDia
			
				item.Hora = varHora
			
				item.Sala = varSala
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
				item.DeletedOn = varDeletedOn
			
				item.DeletedBy = varDeletedBy
			
				item.AnoLetivo = varAnoLetivo
			
			' IsNew is set False so that Save treats the record as the existing row identified by
			' Pk_ExameTransicao instead of inserting a new one.
			item.IsNew = False
			
			' Chooses the user name the same way as Insert.
			If (System.Web.HttpContext.Current IsNot Nothing) Then 
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else 
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
        #Region "Columns Struct"
		''' <summary>
		''' Each accessor returns the column at a fixed index that matches the Columns.Add order in
		''' GetTableSchema, from 0 (PK_ExameTransicao) to 12 (anoLetivo). Going through Schema
		''' builds the schema first if needed. Reordering the Add calls would make these accessors
		''' return the wrong columns.
		''' </summary>
		Public Shared ReadOnly Property Pk_ExameTransicaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
		
        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
		
        Public Shared ReadOnly Property GrauColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
		
        Public Shared ReadOnly Property DiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
		
        Public Shared ReadOnly Property HoraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
		
        Public Shared ReadOnly Property SalaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
		
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
		
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
		
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
		
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
		
        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
		
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
		
        Public Shared ReadOnly Property AnoLetivoColumn() As TableSchema.TableColumn
            Get
                ' Index 12 is the last column added, anoLetivo.
                Return Schema.Columns(12)
            End Get
        End Property
		
		#End Region	
				
		#Region "Columns Struct"
		''' <summary>
		''' The shared strings are the database column names that every property accessor uses as
		''' keys. Their spellings, including FK_disciplina and the lower-case grau, dia, hora, sala
		''' and anoLetivo, match the schema column names.
		''' </summary>
		Public Structure Columns
		 
			 Public x as Integer
			 ''' <summary>
			 ''' These are mutable Shared fields rather than constants, so assigning a new string
			 ''' changes the column name that every accessor and HasValue flag uses.
			 ''' </summary>
			 Public Shared Pk_ExameTransicao As String = "PK_ExameTransicao"
			 Public Shared Fk_Disciplina As String = "FK_disciplina"
			 Public Shared Grau As String = "grau"
			 Public Shared Dia As String = "dia"
			 Public Shared Hora As String = "hora"
			 Public Shared Sala As String = "sala"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			 Public Shared DeletedOn As String = "DeletedOn"
			 Public Shared DeletedBy As String = "DeletedBy"
			 Public Shared AnoLetivo As String = "anoLetivo"
		End Structure
		#End Region
	End Class
End Namespace
