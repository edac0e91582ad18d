' Maps rows of the CA_ResultadosDatas table, in the dbo schema of the SubSonicProviderEnsinoBasico
' provider, onto an ActiveRecord object with typed properties. Every constructor first builds or
' reuses the shared table schema. It then sets defaults, forces database defaults, or loads a row
' by key or by a column value. Properties read and write column values through the base class
' using the names in the Columns structure, and each nullable integer or date column has a
' plain-value property paired with a HasValue flag. Shared Insert and Update fill a fresh object
' from their arguments and save it under the current web or thread user's name, while the Column
' accessors pick schema columns by position.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports LorroTix

Namespace LorroTix.DALENSINOBASICO
#Region "ResultadosData Class"
	''' <summary>
	''' ActiveRecord class which wraps the CA_ResultadosDatas table.
	''' </summary>
    <Serializable> _
	Public Partial Class ResultadosData
        Inherits ActiveRecord(Of ResultadosData)

#Region ".ctors and Default Settings"
		
		''' <summary>
		''' The schema is set up first so that the defaults and column values have a table
		''' definition to refer to. Defaults are then applied, and the object is marked new so the
		''' record is treated as not yet stored.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is True, defaults come from ForceDefaults instead of
		''' SetDefaults. When it is False, no defaults are applied before the record is marked new,
		''' so its columns start empty.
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
		''' Loads the row whose primary key Pk_ResultadosDatas equals keyID. Defaults are set before
		''' the load, so values read from the row replace them.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
			 
		''' <summary>
		''' Loads a row by matching columnName against columnValue. columnName should be one of the
		''' strings in the Columns structure so that it names a real column.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
				
		''' <summary>
		''' This is shared so that the Schema property can build the table definition without an
		''' instance. Repeated calls are cheap, because GetTableSchema does nothing once the schema
		''' is initialized.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()	
		End Sub
				
#End Region

#Region "Schema Accessor"
	
		''' <summary>
		''' Builds the schema lazily on first access, so CreateQuery and the Column accessors work
		''' before any instance has been constructed.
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
		''' Builds the table definition only when IsSchemaInitialized is false. Columns are added in
		''' a fixed order, and that order gives the positions 0 through 8 used by the Column
		''' accessors further down, so inserting or reordering a column here shifts every one of
		''' them.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("CA_ResultadosDatas", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPkResultadosDatas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPkResultadosDatas.ColumnName = "Pk_ResultadosDatas"
				colvarPkResultadosDatas.DataType = DbType.Int32
				colvarPkResultadosDatas.MaxLength = 0
				' The primary key is the only auto-increment, non-nullable column; every other
				' column in this table allows Null.
				colvarPkResultadosDatas.AutoIncrement = True
				colvarPkResultadosDatas.IsNullable = False
				colvarPkResultadosDatas.IsPrimaryKey = True
				colvarPkResultadosDatas.IsForeignKey = False
				colvarPkResultadosDatas.IsReadOnly = False
				schemaTable.Columns.Add(colvarPkResultadosDatas)

				Dim colvarFkResultadosEsperados As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkResultadosEsperados.ColumnName = "Fk_ResultadosEsperados"
				colvarFkResultadosEsperados.DataType = DbType.Int32
				colvarFkResultadosEsperados.MaxLength = 0
				colvarFkResultadosEsperados.AutoIncrement = False
				colvarFkResultadosEsperados.IsNullable = True
				colvarFkResultadosEsperados.IsPrimaryKey = False
				colvarFkResultadosEsperados.IsForeignKey = False
				colvarFkResultadosEsperados.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkResultadosEsperados)

				Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarData.ColumnName = "Data"
				' Data is declared as an AnsiString of up to 50 characters rather than a date
				' type, so whatever text the caller supplies is stored as it is.
				colvarData.DataType = DbType.AnsiString
				colvarData.MaxLength = 50
				colvarData.AutoIncrement = False
				colvarData.IsNullable = True
				colvarData.IsPrimaryKey = False
				colvarData.IsForeignKey = False
				colvarData.IsReadOnly = False
				schemaTable.Columns.Add(colvarData)

				Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAnoLectivo.ColumnName = "AnoLectivo"
				colvarAnoLectivo.DataType = DbType.Int32
				colvarAnoLectivo.MaxLength = 0
				colvarAnoLectivo.AutoIncrement = False
				colvarAnoLectivo.IsNullable = True
				colvarAnoLectivo.IsPrimaryKey = False
				colvarAnoLectivo.IsForeignKey = False
				colvarAnoLectivo.IsReadOnly = False
				schemaTable.Columns.Add(colvarAnoLectivo)

				Dim colvarFkAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkAluno.ColumnName = "Fk_Aluno"
				colvarFkAluno.DataType = DbType.Int32
				colvarFkAluno.MaxLength = 0
				colvarFkAluno.AutoIncrement = False
				colvarFkAluno.IsNullable = True
				colvarFkAluno.IsPrimaryKey = False
				colvarFkAluno.IsForeignKey = False
				colvarFkAluno.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkAluno)

				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedOn)

				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedBy)

				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedOn)

				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedBy)

				' Once BaseSchema is assigned, the Schema property returns this table instead of
				' rebuilding it. Registering the table with the provider lets later queries find
				' it by table name.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_ResultadosDatas",schemaTable)
			End If
		End Sub
		
#End Region
	
#Region "Query Accessor"
		''' <summary>
		''' Each call returns a new Query bound to this table's schema.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region
		
#Region "Columns Struct"
		''' <summary>
		''' Holds the column names as shared strings so the properties and callers refer to columns
		''' by one spelling; the x field carries no data.
		''' </summary>
		Public Structure Columns
			Dim x As Integer
			Public Shared Pk_ResultadosDatas As String = "Pk_ResultadosDatas"
			Public Shared Fk_ResultadosEsperados As String = "Fk_ResultadosEsperados"
			Public Shared Data As String = "Data"
			Public Shared AnoLectivo As String = "AnoLectivo"
			Public Shared Fk_Aluno As String = "Fk_Aluno"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
		End Structure
		
#End Region

#Region "Properties"

        <XmlAttribute("Pk_ResultadosDatas")> _
		Public Property Pk_ResultadosDatas() As Integer
			Get
				' Read as a plain Integer without a nullable wrapper, because the key column is
				' declared non-nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_ResultadosDatas)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_ResultadosDatas, value)
			End Set
		End Property

        <XmlAttribute("Fk_ResultadosEsperados")> _
		Public Property Fk_ResultadosEsperados() As Integer
			Get
				' A Null column reads as 0, so use Fk_ResultadosEsperadosHasValue to tell Null
				' apart from a stored 0.
				Return GetColumnValue(Of Integer?)(Columns.Fk_ResultadosEsperados).GetValueOrDefault()
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_ResultadosEsperados, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_ResultadosEsperadosHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_ResultadosEsperados).HasValue
			End Get
			Set
				' Setting False clears the column to Null. Setting True on a Null column stores 0.
				' Setting True when a value already exists keeps it. For example, Null set to True
				' becomes 0, while 7 set to True stays 7.
				Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ResultadosEsperados)
				If not value Then
					SetColumnValue(Columns.Fk_ResultadosEsperados, Nothing)
				ElseIf value And Not prop.HasValue Then
					SetColumnValue(Columns.Fk_ResultadosEsperados, 0)
				End If
			End Set
		End Property

        <XmlAttribute("Data")> _
		Public Property Data() As String
			Get
				Return GetColumnValue(Of String)(Columns.Data)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Data, value)
			End Set
		End Property

        <XmlAttribute("AnoLectivo")> _
		Public Property AnoLectivo() As Integer
			Get
				' A Null column reads as 0; AnoLectivoHasValue distinguishes the two cases.
				Return GetColumnValue(Of Integer?)(Columns.AnoLectivo).GetValueOrDefault()
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.AnoLectivo, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnoLectivoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.AnoLectivo).HasValue
			End Get
			Set
				' Follows the same rules as Fk_ResultadosEsperadosHasValue: False stores Null, and
				' True fills in 0 only when the column is Null.
				Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
				If not value Then
					SetColumnValue(Columns.AnoLectivo, Nothing)
				ElseIf value And Not prop.HasValue Then
					SetColumnValue(Columns.AnoLectivo, 0)
				End If
			End Set
		End Property

        <XmlAttribute("Fk_Aluno")> _
		Public Property Fk_Aluno() As Integer
			Get
				' A Null column reads as 0; Fk_AlunoHasValue distinguishes the two cases.
				Return GetColumnValue(Of Integer?)(Columns.Fk_Aluno).GetValueOrDefault()
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Aluno, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_AlunoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_Aluno).HasValue
			End Get
			Set
				' False stores Null, and True fills in 0 only when the column is Null; an existing
				' value is kept.
				Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
				If not value Then
					SetColumnValue(Columns.Fk_Aluno, Nothing)
				ElseIf value And Not prop.HasValue Then
					SetColumnValue(Columns.Fk_Aluno, 0)
				End If
			End Set
		End Property

        <XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As Date
			Get
				' A Null CreatedOn reads as 1 January 1900, which is also the date stored when
				' CreatedOnHasValue is set to True. Only the HasValue flag tells Null apart from a
				' stored 1900-01-01.
				Return GetColumnValue(Of Date?)(Columns.CreatedOn).GetValueOrDefault(New Date(1900,1,1))
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue
			End Get
			Set
				' False stores Null, and True stores 1 January 1900 only when the column is Null;
				' an existing date is kept.
				Dim prop As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
				If not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not prop.HasValue Then
					SetColumnValue(Columns.CreatedOn, New Date(1900,1,1))
				End If
			End Set
		End Property

        <XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

        <XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As Date
			Get
				' A Null ModifiedOn reads as 1 January 1900; check ModifiedOnHasValue to tell a
				' real date from Null.
				Return GetColumnValue(Of Date?)(Columns.ModifiedOn).GetValueOrDefault(New Date(1900,1,1))
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue
			End Get
			Set
				' False stores Null, and True stores 1 January 1900 only when the column is Null;
				' an existing date is kept.
				Dim prop As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
				If not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not prop.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New Date(1900,1,1))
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


#Region "Shared Queries"

#End Region

#Region "Shared DML"
		
		''' <summary>
		''' The key is not set because the column is auto-increment. The arguments are non-nullable
		''' Integer and Date values, so Insert always writes a value into each column, never Null.
		''' For example, varAnoLectivo = 0 stores 0.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_ResultadosEsperados As Integer,varData As String,varAnoLectivo As Integer,varFk_Aluno As Integer,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String)
			Dim item As New ResultadosData()
			
			item.Fk_ResultadosEsperados = varFk_ResultadosEsperados
			
			item.Data = varData
			
			item.AnoLectivo = varAnoLectivo
			
			item.Fk_Aluno = varFk_Aluno
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
		
			' Takes the user name from the web request when one exists, and otherwise from the
			' thread's principal, so Insert also runs outside an ASP.NET request.
			If Not HttpContext.Current Is Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Builds the record from the arguments without loading the existing row. Every non-key
		''' column is therefore set from the caller's values, and the caller must pass current
		''' values for any column meant to stay unchanged.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_ResultadosDatas As Integer,varFk_ResultadosEsperados As Integer,varData As String,varAnoLectivo As Integer,varFk_Aluno As Integer,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String)
			Dim item As New ResultadosData()
			
				item.Pk_ResultadosDatas = varPk_ResultadosDatas
			
				item.Fk_ResultadosEsperados = varFk_ResultadosEsperados
			
				item.Data = varData
			
				item.AnoLectivo = varAnoLectivo
			
				item.Fk_Aluno = varFk_Aluno
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
			' Marks the object as existing so that Save treats it as the row identified by
			' varPk_ResultadosDatas rather than as a new record.
			item.IsNew = False
			
			' Uses the same choice of user name as Insert: the web request user when present,
			' otherwise the thread principal.
			If Not HttpContext.Current Is Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
#End Region

#Region "Foreign Keys"
#End Region

#Region "Columns"
		
        ''' <summary>
        ''' Index 0 matches the first column added in GetTableSchema, and each accessor below
        ''' follows that same order.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ResultadosDatasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

		Public Shared ReadOnly Property Fk_ResultadosEsperadosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
        Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

		Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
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

End Class
#End Region
End Namespace
