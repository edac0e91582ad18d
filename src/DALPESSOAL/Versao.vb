' Maps the Versao table, which holds a version string with a date and a time, onto a SubSonic
' ActiveRecord. One shared schema backs every instance, query and typed column accessor. It is
' built once from column definitions and registered with the named data provider, so constructors
' build it before they set defaults or load a row. Typed properties read and write values by the
' column names in the Columns structure and turn null dates into a 1 January 1900 placeholder.
' Shared Insert and Update helpers fill a row and save it under the name of the current web or
' thread user.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
'''<summary>
''' This is an ActiveRecord class which wraps the Versao table.
'''</summary>
<Serializable()> _
Public Class Versao
    Inherits ActiveRecord(Of Versao)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved row. The schema must exist before defaults are applied, and MarkNew makes
    ''' the next Save an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults replaces SetDefaults. When it is False, no
    ''' defaults are applied at all before the row is marked new.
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
    ''' Loads an existing row by its primary key value. Defaults are set first and are then
    ''' overwritten by whatever the load finds.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row where the named column equals the given value, so columnName should be one of
    ''' the Columns strings.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
	''' <summary>
	''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
	''' typed column properties work before any instance is constructed.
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
    ''' Runs its body only while the schema is uninitialized, so repeated constructor calls neither
    ''' rebuild nor re-register it.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("Versao", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_Versao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_Versao.ColumnName = "PK_Versao"
            colvarPk_Versao.DataType = DbType.Int32
            colvarPk_Versao.MaxLength = 0
            colvarPk_Versao.AutoIncrement = True
            colvarPk_Versao.IsNullable = False
            colvarPk_Versao.IsPrimaryKey = True
            colvarPk_Versao.IsForeignKey = False
            colvarPk_Versao.IsReadOnly = False
            schema.Columns.Add(colvarPk_Versao)

            Dim colvarVer As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarVer.ColumnName = "Ver"
            colvarVer.DataType = DbType.String
            ' Ver holds at most 10 characters.
            colvarVer.MaxLength = 10
            colvarVer.AutoIncrement = False
            colvarVer.IsNullable = True
            colvarVer.IsPrimaryKey = False
            colvarVer.IsForeignKey = False
            colvarVer.IsReadOnly = False
            schema.Columns.Add(colvarVer)

            Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarData.ColumnName = "Data"
            colvarData.DataType = DbType.DateTime
            colvarData.MaxLength = 0
            colvarData.AutoIncrement = False
            colvarData.IsNullable = True
            colvarData.IsPrimaryKey = False
            colvarData.IsForeignKey = False
            colvarData.IsReadOnly = False
            schema.Columns.Add(colvarData)

            Dim colvarHora As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarHora.ColumnName = "Hora"
            colvarHora.DataType = DbType.DateTime
            colvarHora.MaxLength = 0
            colvarHora.AutoIncrement = False
            colvarHora.IsNullable = True
            colvarHora.IsPrimaryKey = False
            colvarHora.IsForeignKey = False
            colvarHora.IsReadOnly = False
            schema.Columns.Add(colvarHora)

            ' Columns were added in the order PK_Versao, Ver, Data, Hora. The typed column
            ' properties below read them by positions 0 to 3.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("Versao", schema)
        End If
    End Sub

	Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
	<XmlAttribute("Pk_Versao")> _
    Public Property Pk_Versao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Versao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Versao, value)
        End Set
    End Property

    <XmlAttribute("Ver")> _
    Public Property Ver() As String
        Get
            Return GetColumnValue(Of String)(Columns.Ver)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Ver, value)
        End Set
    End Property

    <XmlAttribute("Data")> _
    Public Property Data() As DateTime
        Get
            Dim result As DateTime
            ' A null Data reads as 1900-01-01 rather than Nothing, so this getter cannot tell a
            ' null from that date. DataHasValue makes the distinction.
            Dim resultValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data)
            If (Not resultValue Is Nothing) Then
                result = resultValue
            Else
                result = New DateTime(1900, 1, 1)
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.Data) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setting False stores null, and setting True on a null column stores the 1900-01-01
            ' placeholder. Setting True when a date is already present leaves that date unchanged.
            Dim v As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data)
            If Not value Then
                SetColumnValue(Columns.Data, Nothing) ' Change to null
            ElseIf value And v Is Nothing Then
                SetColumnValue(Columns.Data, New DateTime(1900, 1, 1)) ' Set to NOT-NULL default
            End If
        End Set
    End Property

    <XmlAttribute("Hora")> _
    Public Property Hora() As DateTime
        Get
            Dim result As DateTime
            ' Uses the same null-to-1900-01-01 mapping as Data, with HoraHasValue reporting
            ' whether the column is really null.
            Dim resultValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Hora)
            If (Not resultValue Is Nothing) Then
                result = resultValue
            Else
                result = New DateTime(1900, 1, 1)
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Hora, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property HoraHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.Hora) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Mirrors DataHasValue: False clears Hora to null, and True fills only a null Hora
            ' with 1900-01-01.
            Dim v As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Hora)
            If Not value Then
                SetColumnValue(Columns.Hora, Nothing) ' Change to null
            ElseIf value And v Is Nothing Then
                SetColumnValue(Columns.Hora, New DateTime(1900, 1, 1)) ' Set to NOT-NULL default
            End If
        End Set
    End Property

#End Region

#Region "Business Rules - InsertAndUpdate"
    ''' <summary>
    ''' Builds a fresh row and saves it as an insert. Because the date parameters are non-nullable
    ''' DateTime, this helper cannot store a null Data or Hora.
    ''' </summary>
    Public Shared Sub Insert(ByVal varVer As String, ByVal varData As DateTime, ByVal varHora As DateTime)
        Dim row As New Versao()

        row.Ver = varVer

        row.Data = varData

        row.Hora = varHora

        ' Outside a web request HttpContext.Current is Nothing, so the user name passed to Save
        ' falls back to the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            row.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            row.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

	''' <summary>
	''' Updates without loading the row first, and all three value columns are set from the
	''' arguments, so none keeps its stored value. For example, Update(5, "1.2", d, t) replaces Ver,
	''' Data and Hora of row 5 with "1.2", d and t.
	''' </summary>
	Public Shared Sub Update(ByVal varPk_Versao As Integer, ByVal varVer As String, ByVal varData As DateTime, ByVal varHora As DateTime)
		Dim row As New Versao()

		row.Pk_Versao = varPk_Versao

		row.Ver = varVer

		row.Data = varData

		row.Hora = varHora

   		' Without this step Save would treat the object as new and insert another row rather than
   		' write to the existing key.
   		row.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            row.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            row.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Index 0 relies on PK_Versao having been added first in GetTableSchema. Reordering those Add
    ''' calls would shift all four typed column accessors.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VersaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property VerColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property HoraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names that the property getters and setters use as keys. Each
    ''' string must match a ColumnName set in GetTableSchema, including the uppercase PK_Versao.
    ''' </summary>
    Public Structure Columns

        Dim x As Integer


		Public Shared Pk_Versao As String = "PK_Versao"

		Public Shared Ver As String = "Ver"

		Public Shared Data As String = "Data"

		Public Shared Hora As String = "Hora"


	End Structure

#End Region


End Class
End Namespace
