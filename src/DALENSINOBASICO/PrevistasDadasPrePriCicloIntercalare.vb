' Maps the P_PrevistasDadasPrePriCicloIntercalares table through SubSonic with one row class of
' typed properties and static helpers. It also defines a collection for the separate
' PrevistasDadasProfij type, which can prune itself in memory. The row class builds its table
' schema once, on first construction or on first access to Schema, and registers it with the
' SubSonicProviderEnsinoBasico provider. Every property then reads and writes through
' GetColumnValue and SetColumnValue, keyed by the names in the Columns structure. Nullable columns
' appear as a plain value with a fallback plus a companion HasValue flag, and Insert and Update
' build a throwaway instance and save it under the current user's name.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the PrevistasDadasProfij class.
	''' </summary>
    <Serializable()> _
	Public Class PrevistasDadasProfijCollection
        Inherits ActiveList(Of PrevistasDadasProfij, PrevistasDadasProfijCollection)
		Public Sub New()
		End Sub
        
        ''' <summary>
        ''' Filters in place and returns the same instance, so anyone holding this collection sees
        ''' the pruned list. An item stays only if it passes every condition in wheres. A condition
        ''' with any comparison other than Equals never removes anything. Example: with one Equals
        ''' condition FK_Matricula = 5, items holding 7 are removed and items holding 5 stay.
        ''' </summary>
        Public Function Filter() As PrevistasDadasProfijCollection
            ' Walks from the end so that removing an item does not shift the indexes still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As PrevistasDadasProfij = Me(i)
                For Each wt As Where In Me.wheres
                    Dim removeItem As Boolean = False
                    
                    ' The lookup ignores case against property names, so a condition may use the
                    ' property spelling (for example Fk_Matricula) or the column spelling
                    ' FK_Matricula.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(wt.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        Select Case wt.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares the boxed values by type as well as
                                ' value, so the parameter must have the property's type: an
                                ' Integer 5 matches an Integer 5, but a Long 5 does not and the
                                ' item is removed.
                                If Not Object.Equals(val, wt.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        ' Once the item is removed the remaining conditions are skipped; checking
                        ' them would try to remove the same item again.
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
		
    
	End Class

	''' <summary>
	''' This is an ActiveRecord class which wraps the P_PrevistasDadasPrePriCicloIntercalares table.
	''' </summary>
	<Serializable()> _
	Public Class PrevistasDadasPrePriCicloIntercalare
		Inherits ActiveRecord(Of PrevistasDadasPrePriCicloIntercalare)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved row with the defaults from SetDefaults applied, then marks it new so
		''' the first Save inserts it.
		''' </summary>
		Public Sub New()
		  SetSQLProps()
		  InitSetDefaults()
		  MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless form, this skips SetDefaults. True takes the database column
		''' defaults through ForceDefaults, while False applies no defaults at all here.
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
		''' Defaults are set before LoadByKey, so every column the load fills replaces its default.
		''' MarkNew is not called on this path.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
		  SetSQLProps()
		  InitSetDefaults()
		  LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' Same as loading by key, but selects the row by any column name and value through
		''' LoadByParam.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor calls this first, so the schema exists before any column value is read
		''' or written.
		''' </summary>
		Protected Shared Sub SetSQLProps()
            GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema on demand for callers that reach shared members, such as CreateQuery
		''' or the typed column accessors, before any instance has been constructed.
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

			' Skips the whole build once the schema is initialized, so repeated constructions
			' neither rebuild nor re-register it.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim tblSchema As TableSchema.Table = New TableSchema.Table("P_PrevistasDadasPrePriCicloIntercalares", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				tblSchema.Columns = New TableSchema.TableColumnCollection()
                tblSchema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkPrevistasDadasPrePriCicloIntercalares As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarPkPrevistasDadasPrePriCicloIntercalares.ColumnName = "PK_PrevistasDadasPrePriCicloIntercalares"
				colvarPkPrevistasDadasPrePriCicloIntercalares.DataType = DbType.Int32
				colvarPkPrevistasDadasPrePriCicloIntercalares.MaxLength = 0
				' The database generates this key, which is why Insert never assigns it.
				colvarPkPrevistasDadasPrePriCicloIntercalares.AutoIncrement = True
				colvarPkPrevistasDadasPrePriCicloIntercalares.IsNullable = False
				colvarPkPrevistasDadasPrePriCicloIntercalares.IsPrimaryKey = True
				colvarPkPrevistasDadasPrePriCicloIntercalares.IsForeignKey = False
				colvarPkPrevistasDadasPrePriCicloIntercalares.IsReadOnly = False
				' Columns are added in a fixed order, and the typed column accessors read them by
				' position 0 to 8. Reordering these Add calls changes which column each accessor
				' returns.
				tblSchema.Columns.Add(colvarPkPrevistasDadasPrePriCicloIntercalares)
				
				Dim colvarFkMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarFkMatricula.ColumnName = "FK_Matricula"
				colvarFkMatricula.DataType = DbType.Int32
				colvarFkMatricula.MaxLength = 0
				colvarFkMatricula.AutoIncrement = False
				colvarFkMatricula.IsNullable = True
				colvarFkMatricula.IsPrimaryKey = False
				colvarFkMatricula.IsForeignKey = False
				colvarFkMatricula.IsReadOnly = False
				tblSchema.Columns.Add(colvarFkMatricula)
				
				Dim colvarPeriodo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarPeriodo.ColumnName = "Periodo"
				colvarPeriodo.DataType = DbType.Int32
				colvarPeriodo.MaxLength = 0
				colvarPeriodo.AutoIncrement = False
				colvarPeriodo.IsNullable = True
				colvarPeriodo.IsPrimaryKey = False
				colvarPeriodo.IsForeignKey = False
				colvarPeriodo.IsReadOnly = False
				tblSchema.Columns.Add(colvarPeriodo)
				
				Dim colvarAulasPrevistas As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarAulasPrevistas.ColumnName = "AulasPrevistas"
				colvarAulasPrevistas.DataType = DbType.Double
				colvarAulasPrevistas.MaxLength = 0
				colvarAulasPrevistas.AutoIncrement = False
				colvarAulasPrevistas.IsNullable = True
				colvarAulasPrevistas.IsPrimaryKey = False
				colvarAulasPrevistas.IsForeignKey = False
				colvarAulasPrevistas.IsReadOnly = False
				tblSchema.Columns.Add(colvarAulasPrevistas)
				
				Dim colvarAulasDadas As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarAulasDadas.ColumnName = "AulasDadas"
				colvarAulasDadas.DataType = DbType.Double
				colvarAulasDadas.MaxLength = 0
				colvarAulasDadas.AutoIncrement = False
				colvarAulasDadas.IsNullable = True
				colvarAulasDadas.IsPrimaryKey = False
				colvarAulasDadas.IsForeignKey = False
				colvarAulasDadas.IsReadOnly = False
				tblSchema.Columns.Add(colvarAulasDadas)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				tblSchema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' The audit name columns are non-Unicode strings capped at 50 characters.
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				tblSchema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				tblSchema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				tblSchema.Columns.Add(colvarModifiedBy)
				
				' Assigned before registration; the Schema property tests this field to decide
				' whether the build still has to run.
				BaseSchema = tblSchema
				'save our schema
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_PrevistasDadasPrePriCicloIntercalares", tblSchema)
			End If
		End Sub
		
		''' <summary>
		''' Queries are built on the shared Schema, which triggers the schema build if no instance
		''' exists yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		  
		<XmlAttribute("Pk_PrevistasDadasPrePriCicloIntercalares")> _
		Public Property Pk_PrevistasDadasPrePriCicloIntercalares() As Integer
			Get
				' The key column is not nullable, so it is read as a plain Integer with no
				' HasValue companion.
				Return GetColumnValue(Of Integer)(Columns.Pk_PrevistasDadasPrePriCicloIntercalares)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_PrevistasDadasPrePriCicloIntercalares, value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_Matricula")> _
		Public Property Fk_Matricula() As Integer
			Get
				' A database null reads as 0, so a returned 0 is ambiguous. Example: a null column
				' returns 0 here and False from Fk_MatriculaHasValue, while a stored 0 returns 0
				' and True.
				Return If(Not GetColumnValue(Of Integer?)(Columns.Fk_Matricula) Is Nothing, GetColumnValue(Of Integer?)(Columns.Fk_Matricula).Value, 0)
			End Get
		Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Matricula, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_MatriculaHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of Integer?)(Columns.Fk_Matricula) IsNot Nothing, True, False)
			End Get
			Set(ByVal value As Boolean)
				' Setting False clears the column to null. Setting True gives a null column the
				' value 0 and leaves a stored value unchanged: a column holding 12 stays 12.
				Dim col = GetColumnValue(Of Integer?)(Columns.Fk_Matricula)
				If Not value Then
					SetColumnValue(Columns.Fk_Matricula, Nothing)
				ElseIf value And col Is Nothing Then
					SetColumnValue(Columns.Fk_Matricula, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Periodo")> _
		Public Property Periodo() As Integer
			Get
				' Same null-to-0 fallback as Fk_Matricula; use PeriodoHasValue to tell a null
				' apart from a stored 0.
				Return If(Not GetColumnValue(Of Integer?)(Columns.Periodo) Is Nothing, GetColumnValue(Of Integer?)(Columns.Periodo).Value, 0)
			End Get
		Set(ByVal value As Integer)
				SetColumnValue(Columns.Periodo, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property PeriodoHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of Integer?)(Columns.Periodo) IsNot Nothing, True, False)
			End Get
			Set(ByVal value As Boolean)
				Dim col = GetColumnValue(Of Integer?)(Columns.Periodo)
				If Not value Then
					SetColumnValue(Columns.Periodo, Nothing)
				ElseIf value And col Is Nothing Then
					SetColumnValue(Columns.Periodo, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("AulasPrevistas")> _
		Public Property AulasPrevistas() As Double
			Get
				' A null reads as 0.0; AulasPrevistasHasValue distinguishes it from a stored zero.
				Return If(Not GetColumnValue(Of Double?)(Columns.AulasPrevistas) Is Nothing, GetColumnValue(Of Double?)(Columns.AulasPrevistas).Value, 0)
			End Get
		Set(ByVal value As Double)
				SetColumnValue(Columns.AulasPrevistas, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AulasPrevistasHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of Double?)(Columns.AulasPrevistas) IsNot Nothing, True, False)
			End Get
			Set(ByVal value As Boolean)
				Dim col = GetColumnValue(Of Double?)(Columns.AulasPrevistas)
				If Not value Then
					SetColumnValue(Columns.AulasPrevistas, Nothing)
				ElseIf value And col Is Nothing Then
					SetColumnValue(Columns.AulasPrevistas, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("AulasDadas")> _
		Public Property AulasDadas() As Double
			Get
				' A null reads as 0.0; AulasDadasHasValue distinguishes it from a stored zero.
				Return If(Not GetColumnValue(Of Double?)(Columns.AulasDadas) Is Nothing, GetColumnValue(Of Double?)(Columns.AulasDadas).Value, 0)
			End Get
		Set(ByVal value As Double)
				SetColumnValue(Columns.AulasDadas, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AulasDadasHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of Double?)(Columns.AulasDadas) IsNot Nothing, True, False)
			End Get
			Set(ByVal value As Boolean)
				Dim col = GetColumnValue(Of Double?)(Columns.AulasDadas)
				If Not value Then
					SetColumnValue(Columns.AulasDadas, Nothing)
				ElseIf value And col Is Nothing Then
					SetColumnValue(Columns.AulasDadas, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' A null date reads as a fixed sentinel DateTime instead of failing;
				' CreatedOnHasValue detects the null.
				Return If(Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing, GetColumnValue(Of DateTime?)(Columns.CreatedOn).Value, New DateTime(1900,1,1))
			End Get
		Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing, True, False)
			End Get
			Set(ByVal value As Boolean)
				Dim col = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And col Is Nothing Then
					' Setting True on a null date stores the same sentinel that the getter returns
					' for null.
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' Strings pass through unchanged, so a null column comes back as Nothing, and
				' there is no HasValue companion.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				' Same sentinel fallback as CreatedOn; ModifiedOnHasValue detects a null.
				Return If(Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing, GetColumnValue(Of DateTime?)(Columns.ModifiedOn).Value, New DateTime(1900,1,1))
			End Get
		Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing, True, False)
			End Get
			Set(ByVal value As Boolean)
				Dim col = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And col Is Nothing Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		#End Region
		
		
		
		#Region "ForeignKey Properties"
		
		
		#End Region
		
		
		
		#Region "Shortcut Methods"
        
		''' <summary>
		''' Inserts one row from the arguments. The key is left to the auto-increment column, and
		''' the audit values passed in are assigned like any other column.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Matricula As Integer,varPeriodo As Integer,varAulasPrevistas As Double,varAulasDadas As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			Dim item As New PrevistasDadasPrePriCicloIntercalare()
			
				item.Fk_Matricula = varFk_Matricula
			
				item.Periodo = varPeriodo
			
				item.AulasPrevistas = varAulasPrevistas
			
				item.AulasDadas = varAulasDadas
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
			 	' Save receives the web user's name when running under ASP.NET, and otherwise the
			 	' name of the current thread's principal.
			 	If System.Web.HttpContext.Current IsNot Nothing Then
					item.Save(System.Web.HttpContext.Current.User.Identity.Name)
				Else
					item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
				End If
		End Sub
		
     	''' <summary>
     	''' Builds a new instance without loading the stored row, so every column, including
     	''' CreatedOn and CreatedBy, takes the values passed here.
     	''' </summary>
     	Public Shared Sub Update(ByVal varPk_PrevistasDadasPrePriCicloIntercalares As Integer,varFk_Matricula As Integer,varPeriodo As Integer,varAulasPrevistas As Double,varAulasDadas As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			Dim item As New PrevistasDadasPrePriCicloIntercalare()
			
				item.Pk_PrevistasDadasPrePriCicloIntercalares = varPk_PrevistasDadasPrePriCicloIntercalares
			
				item.Fk_Matricula = varFk_Matricula
			
				item.Periodo = varPeriodo
			
				item.AulasPrevistas = varAulasPrevistas
			
				item.AulasDadas = varAulasDadas
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
	        	' The constructor marked the instance new; clearing the flag makes Save update the
	        	' row with this key instead of inserting a new one.
	        	item.IsNew = False
		       	If System.Web.HttpContext.Current IsNot Nothing Then
			     	item.Save(System.Web.HttpContext.Current.User.Identity.Name)
				Else
				    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
				End If
			
		End Sub
		
		#End Region
		
		
		
		#Region "Typed Columns"
		
		Public Shared ReadOnly Property Pk_PrevistasDadasPrePriCicloIntercalaresColumn() As TableSchema.TableColumn
			Get
				' Index 0 matches the first Add in GetTableSchema, and each accessor below relies
				' on the same ordering.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property PeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property AulasPrevistasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property AulasDadasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		#End Region
		
		
		
	    #Region "Columns Struct"
		''' <summary>
		''' Holds the database column names that every property getter and setter uses as keys. The
		''' key columns are spelled PK_ and FK_ as in the table, not as the property names are.
		''' </summary>
		Public Structure Columns
		
        ''' <summary>
        ''' Visual Basic requires a structure to declare at least one instance field or event, and
        ''' every other member here is Shared.
        ''' </summary>
        Dim x As Integer
				
			 Public Shared Pk_PrevistasDadasPrePriCicloIntercalares As String = "PK_PrevistasDadasPrePriCicloIntercalares"
			 Public Shared Fk_Matricula As String = "FK_Matricula"
			 Public Shared Periodo As String = "Periodo"
			 Public Shared AulasPrevistas As String = "AulasPrevistas"
			 Public Shared AulasDadas As String = "AulasDadas"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
		 
		End Structure
		#End Region
	End Class
End Namespace
