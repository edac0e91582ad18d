' Maps rows of the M_MatriculaAlunoPAFJuri table, reached through the SubSonicProviderEnsinoBasico
' provider, onto a SubSonic active record. Every constructor first makes sure the shared schema is
' built and registered with the provider. It then either applies defaults and marks the record
' new, or loads an existing row by key or by a column value. Typed properties read and write
' column values by the names in the Columns structure, turning database nulls into 0 or 1 January
' 1900, and companion HasValue properties tell those apart from real values. Shared Insert and
' Update methods fill a fresh instance from parameters and save it under the current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
'''-----------------------------------------------------------------------------
''' <summary>
'''	Classe que representa a tabela 'M_MatriculaAlunoPAFJuri' no Banco de Dados.
''' </summary>
'''-----------------------------------------------------------------------------
<Serializable()> _
Public Class MatriculaAlunoPAFJuri
	Inherits SubSonic.ActiveRecord(Of MatriculaAlunoPAFJuri)
	
	#Region " .ctors and Default Settings "
	
	''' <summary>
	''' Builds a blank record. The schema has to exist before defaults are applied, and MarkNew
	''' flags the record so that a later Save treats it as new.
	''' </summary>
	Public Sub New()
		SetSQLProps
		InitSetDefaults()
		MarkNew()
	End Sub
	
	''' <summary>
	''' When useDatabaseDefaults is False, no defaults are applied at all, unlike the parameterless
	''' constructor. When it is True, ForceDefaults is used in place of SetDefaults.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
		SetSQLProps
		If useDatabaseDefaults = True
			ForceDefaults()
		End If
		MarkNew()
	End Sub


	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub
	
	''' <summary>
	''' Loads the row whose primary key equals keyID. Defaults are applied first, and the loaded
	''' values are then written over them.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub
		 
	''' <summary>
	''' Loads by matching columnName against columnValue. columnName is a database column name, such
	''' as one of the strings in the Columns structure.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps
		InitSetDefaults()
		LoadByParam(columnName,columnValue)
	End Sub
	
	''' <summary>
	''' Called at the start of every constructor so that the schema exists before any column value
	''' is read or written. The work is guarded inside GetTableSchema, so repeated calls only
	''' rebuild nothing.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub
	
#End Region

#Region " Schema and Query Accessor  "
	
	''' <summary>
	''' Builds the schema lazily on first access. Because of this, shared members such as
	''' CreateQuery and the typed column accessors work before any instance has been created.
	''' </summary>
	Public Shared ReadOnly Property Schema() As SubSonic.TableSchema.Table
	Get
		If BaseSchema Is Nothing
			SetSQLProps
		End If
		Return BaseSchema
	End Get
	End Property
	
	''' <summary>
	''' Builds the column metadata only when IsSchemaInitialized is false, stores it in BaseSchema,
	''' and registers it with the provider under the table name. The order of the Columns.Add calls
	''' fixes each column's index, and the typed column accessors below depend on those indexes.
	''' </summary>
	Private Shared Sub GetTableSchema()
	
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schemaTable As New TableSchema.Table("M_MatriculaAlunoPAFJuri", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
			schemaTable.Columns = new TableSchema.TableColumnCollection()
			schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPkMatriculaAlunoPAFJuri As New TableSchema.TableColumn(schemaTable)
            ' The key is an identity column, so the database supplies its value. Insert therefore
            ' never sets it, and Update uses it to find the row.
            colvarPkMatriculaAlunoPAFJuri.ColumnName = "PK_MatriculaAlunoPAFJuri"
            colvarPkMatriculaAlunoPAFJuri.DataType = DbType.Int32
            colvarPkMatriculaAlunoPAFJuri.MaxLength = 0
            colvarPkMatriculaAlunoPAFJuri.AutoIncrement = True
            colvarPkMatriculaAlunoPAFJuri.IsNullable = False
            colvarPkMatriculaAlunoPAFJuri.IsPrimaryKey = True
            colvarPkMatriculaAlunoPAFJuri.IsForeignKey = False
            colvarPkMatriculaAlunoPAFJuri.IsReadOnly = False
            schemaTable.Columns.Add(colvarPkMatriculaAlunoPAFJuri)

            ' This column and every column after the key are nullable. That is why the non-string
            ' properties below map null to a placeholder and offer a HasValue companion.
            Dim colvarFkMatriculaAlunoPAF As New TableSchema.TableColumn(schemaTable)
            colvarFkMatriculaAlunoPAF.ColumnName = "FK_MatriculaAlunoPAF"
            colvarFkMatriculaAlunoPAF.DataType = DbType.Int32
            colvarFkMatriculaAlunoPAF.MaxLength = 0
            colvarFkMatriculaAlunoPAF.AutoIncrement = False
            colvarFkMatriculaAlunoPAF.IsNullable = True
            colvarFkMatriculaAlunoPAF.IsPrimaryKey = False
            colvarFkMatriculaAlunoPAF.IsForeignKey = False
            colvarFkMatriculaAlunoPAF.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkMatriculaAlunoPAF)

            Dim colvarNomeJuri As New TableSchema.TableColumn(schemaTable)
            colvarNomeJuri.ColumnName = "NomeJuri"
            colvarNomeJuri.DataType = DbType.AnsiString
            colvarNomeJuri.MaxLength = 255
            colvarNomeJuri.AutoIncrement = False
            colvarNomeJuri.IsNullable = True
            colvarNomeJuri.IsPrimaryKey = False
            colvarNomeJuri.IsForeignKey = False
            colvarNomeJuri.IsReadOnly = False
            schemaTable.Columns.Add(colvarNomeJuri)

            Dim colvarNota As New TableSchema.TableColumn(schemaTable)
            colvarNota.ColumnName = "Nota"
            colvarNota.DataType = DbType.Double
            colvarNota.MaxLength = 0
            colvarNota.AutoIncrement = False
            colvarNota.IsNullable = True
            colvarNota.IsPrimaryKey = False
            colvarNota.IsForeignKey = False
            colvarNota.IsReadOnly = False
            schemaTable.Columns.Add(colvarNota)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)


            ' Schema tests BaseSchema for Nothing to decide whether it has to call SetSQLProps.
            BaseSchema = schemaTable
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_MatriculaAlunoPAFJuri",schemaTable)
		End If
	End Sub
	
	''' <summary>
	''' Each call returns a new Query built on the shared schema.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
	
#End Region
	
#Region "Props"
	  
	''' <summary>
	''' The key column is not nullable, so it is read directly as Integer with no null handling.
	''' </summary>
	<XmlAttribute("Pk_MatriculaAlunoPAFJuri")> _
	Public Property Pk_MatriculaAlunoPAFJuri As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_MatriculaAlunoPAFJuri)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Pk_MatriculaAlunoPAFJuri, value)
		End Set
	End Property
	  
	<XmlAttribute("Fk_MatriculaAlunoPAF")> _
	Public Property Fk_MatriculaAlunoPAF As Integer
		Get
			' A null foreign key reads as 0, so 0 here can mean either a stored 0 or no value. Use
			' Fk_MatriculaAlunoPAFHasValue to tell the two apart.
			Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_MatriculaAlunoPAF)
			If Not prop.HasValue Then
				Return 0
			Else
				Return prop.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_MatriculaAlunoPAF, value)
		End Set
	End Property
	
		  
	''' <summary>
	''' Not serialized. The getter is True when the column is non-null. Setting False stores null.
	''' Setting True stores 0 only if the column is currently null. For example, if the column is
	''' null, True stores 0; if it holds 7, True leaves 7 in place.
	''' </summary>
	<XmlIgnore()> _
    Public Property Fk_MatriculaAlunoPAFHasValue() As Boolean
        Get
			Return Not (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_MatriculaAlunoPAF) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
		   	Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_MatriculaAlunoPAF)
            If Not value Then
				SetColumnValue(Columns.Fk_MatriculaAlunoPAF, Nothing)
            ElseIf value And Not val.HasValue Then
				SetColumnValue(Columns.Fk_MatriculaAlunoPAF, 0)
            End If
        End Set
    End Property
	  
	<XmlAttribute("NomeJuri")> _
	Public Property NomeJuri As String
		Get
			Return GetColumnValue(Of String)(Columns.NomeJuri)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.NomeJuri, value)
		End Set
	End Property
	  
	<XmlAttribute("Nota")> _
	Public Property Nota As Double
		Get
			' A null grade reads as 0, so a stored grade of 0 and a missing grade look the same
			' here. NotaHasValue distinguishes them.
			Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Nota)
			If Not prop.HasValue Then
				Return 0
			Else
				Return prop.Value
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Nota, value)
		End Set
	End Property
	
		  
	''' <summary>
	''' Setting False stores null. Setting True writes 0 only when the grade is currently null, so
	''' an existing grade such as 8.5 is kept.
	''' </summary>
	<XmlIgnore()> _
    Public Property NotaHasValue() As Boolean
        Get
			Return Not (GetColumnValue(Of System.Nullable(Of Double))(Columns.Nota) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
		   	Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Nota)
            If Not value Then
				SetColumnValue(Columns.Nota, Nothing)
            ElseIf value And Not val.HasValue Then
				SetColumnValue(Columns.Nota, 0)
            End If
        End Set
    End Property
	  
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn As Date
		Get
			Dim result As Date
			' A null date is returned as 1 January 1900 rather than Date.MinValue. Callers that
			' compare against that placeholder depend on this exact value.
			Dim prop As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
			If Not prop.HasValue Then
				result = New Date(1900,1,1)
			Else
				result = prop.Value
			End If
			Return result
		End Get
		Set(ByVal value As Date)
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property
	
		  
	''' <summary>
	''' Setting True on a null CreatedOn stores the 1 January 1900 placeholder that the getter
	''' returns for null. Setting False clears the column to null.
	''' </summary>
	<XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
			Return Not (GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
		   	Dim val As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If Not value Then
				SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not val.HasValue Then
				SetColumnValue(Columns.CreatedOn, New Date(1900,1,1))
            End If
        End Set
    End Property
	  
	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property
	  
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn As Date
		Get
			Dim result As Date
			' Same null handling as CreatedOn: a missing ModifiedOn reads as 1 January 1900.
			Dim prop As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
			If Not prop.HasValue Then
				result = New Date(1900,1,1)
			Else
				result = prop.Value
			End If
			Return result
		End Get
		Set(ByVal value As Date)
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property
	
		  
	''' <summary>
	''' Setting True stores 1 January 1900 only when ModifiedOn is null. Setting False clears it to
	''' null.
	''' </summary>
	<XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
			Return Not (GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
		   	Dim val As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If Not value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not val.HasValue Then
				SetColumnValue(Columns.ModifiedOn, New Date(1900,1,1))
            End If
        End Set
    End Property
	  
	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy As String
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
	
	
	
#Region "Typed Columns"
	
	
        ''' <summary>
        ''' Looks the column up by position. Index 0 is the first column added in GetTableSchema, so
        ''' inserting or reordering columns there shifts every index in this region.
        ''' </summary>
        Public Shared ReadOnly Property Pk_MatriculaAlunoPAFJuriColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
		
		
	
		
        Public Shared ReadOnly Property Fk_MatriculaAlunoPAFColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
		
		
	
		
        Public Shared ReadOnly Property NomeJuriColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
		
		
	
		
        Public Shared ReadOnly Property NotaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
		
		
	
		
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
		
		
	
		
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
		
		
	
		
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
		
		
	
		
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
		
		
	
	
	
#End Region	
	
#Region "Columns Struct"
	''' <summary>
	''' These strings are the database column names passed to GetColumnValue and SetColumnValue.
	''' They must match the ColumnName values set in GetTableSchema, for example
	''' "PK_MatriculaAlunoPAFJuri" with its upper-case prefix, even though the property is spelled
	''' Pk_.
	''' </summary>
	Public Structure Columns
		Dim x as Integer
		Public Shared Pk_MatriculaAlunoPAFJuri As String = "PK_MatriculaAlunoPAFJuri"
		Public Shared Fk_MatriculaAlunoPAF As String = "FK_MatriculaAlunoPAF"
		Public Shared NomeJuri As String = "NomeJuri"
		Public Shared Nota As String = "Nota"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
	End Structure
#End Region

    #Region "Shared Functions"
		''' <summary>
		''' Creates and saves a new row. The key is not a parameter because the database assigns it.
		''' Every parameter is a non-nullable value type or a string, so this method cannot store
		''' null in the foreign key, grade or date columns; 0 and any date given are stored as
		''' passed.
		''' </summary>
		Public Shared Sub Insert(
		ByVal varFk_MatriculaAlunoPAF As Integer,
		ByVal varNomeJuri As String,
		ByVal varNota As Double,
		ByVal varCreatedOn As Date,
		ByVal varCreatedBy As String,
		ByVal varModifiedOn As Date,
		ByVal varModifiedBy As String)
						Dim new_MatriculaAlunoPAFJuri As New MatriculaAlunoPAFJuri()
					new_MatriculaAlunoPAFJuri.Fk_MatriculaAlunoPAF = varFk_MatriculaAlunoPAF
				new_MatriculaAlunoPAFJuri.NomeJuri = varNomeJuri
				new_MatriculaAlunoPAFJuri.Nota = varNota
				new_MatriculaAlunoPAFJuri.CreatedOn = varCreatedOn
				new_MatriculaAlunoPAFJuri.CreatedBy = varCreatedBy
				new_MatriculaAlunoPAFJuri.ModifiedOn = varModifiedOn
				new_MatriculaAlunoPAFJuri.ModifiedBy = varModifiedBy
						
		' Inside a web request, the request user's name is passed to Save. Outside one, for
		' example in a service or batch caller, the thread's current principal name is passed
		' instead.
		If Not System.Web.HttpContext.Current Is Nothing
            new_MatriculaAlunoPAFJuri.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            new_MatriculaAlunoPAFJuri.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
	End Sub
	
    ''' <summary>
    ''' Writes to the row identified by varPk_MatriculaAlunoPAFJuri without reading it first. Every
    ''' column is assigned from the parameters, so callers must pass the current values of any
    ''' fields they mean to keep.
    ''' </summary>
    Public Shared Sub Update(
		ByVal varPk_MatriculaAlunoPAFJuri As Integer,
		ByVal varFk_MatriculaAlunoPAF As Integer,
		ByVal varNomeJuri As String,
		ByVal varNota As Double,
		ByVal varCreatedOn As Date,
		ByVal varCreatedBy As String,
		ByVal varModifiedOn As Date,
		ByVal varModifiedBy As String)
				Dim new_MatriculaAlunoPAFJuri As New MatriculaAlunoPAFJuri()
				new_MatriculaAlunoPAFJuri.Pk_MatriculaAlunoPAFJuri = varPk_MatriculaAlunoPAFJuri
				new_MatriculaAlunoPAFJuri.Fk_MatriculaAlunoPAF = varFk_MatriculaAlunoPAF
				new_MatriculaAlunoPAFJuri.NomeJuri = varNomeJuri
				new_MatriculaAlunoPAFJuri.Nota = varNota
				new_MatriculaAlunoPAFJuri.CreatedOn = varCreatedOn
				new_MatriculaAlunoPAFJuri.CreatedBy = varCreatedBy
				new_MatriculaAlunoPAFJuri.ModifiedOn = varModifiedOn
				new_MatriculaAlunoPAFJuri.ModifiedBy = varModifiedBy
						' The constructor called MarkNew. Clearing IsNew here makes Save treat
						' this instance as the existing row with the given key rather than as a
						' new one.
						new_MatriculaAlunoPAFJuri.IsNew = False
if Not System.Web.HttpContext.Current Is Nothing
            new_MatriculaAlunoPAFJuri.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            new_MatriculaAlunoPAFJuri.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    #End Region

End Class
End Namespace
