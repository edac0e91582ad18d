' Maps the dbo table CAE onto a SubSonic active record and list: a smallint auto-increment key,
' the text column CAE exposed as CaeX, and a nullable smallint ID_DRE. Cae builds and registers
' its schema once and keeps values under the database names in Columns. Because Id_Dre is a plain
' Short that reads NULL as 0, the companion Id_DreHasValue reports and sets whether the column is
' NULL. Insert and Update save a new record object under the current user's name, and
' CaeCollection.Filter removes non-matching records from a loaded list in memory.
#Region " Namespaces Usados "
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.HttpContext
Imports System.Threading
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
#End Region
Namespace LorroTix.DALPESSOAL
#Region " Classe Collection "


''' <summary>
''' Representa uma colecçao de objetos da Classe Cae
''' </summary>
<Serializable()> _
Public Class CaeCollection
    Inherits ActiveList(Of Cae, CaeCollection)


    ''' <summary>
    ''' Implementação do método <c>Filter</c> como parte da interface <c>IActiveList</c>
    ''' </summary>
    Public Function Filter() As CaeCollection
        ' Reverse order keeps the indexes of unvisited records stable while Remove takes out the
        ' current one.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim rec As Cae = Me(i)
            For Each col As Where In wheres
                Dim removeRec As Boolean = False
                ' Property names are matched ignoring case: "Pk_Cae" and "PK_CAE" from Columns both
                ' resolve.
                Dim pi As Reflection.PropertyInfo = rec.GetType().GetProperty(col.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                ' A column named like its class, such as CAE, is the property CaeX.
                If pi Is Nothing Then pi = rec.GetType().GetProperty(col.ColumnName & "X", Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(rec, Nothing)
                    ' Only Equals is tested; any other comparison keeps the record.
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Values must match in type too. Pk_Cae is a Short, so a condition
                            ' value of Integer 3 does not equal Short 3 and the record is removed.
                            ' Pass Short 3 instead.
                            If Not Object.Equals(val, col.ParameterValue) Then
                                removeRec = True
                            End If
                    End Select
                End If
                ' The first failing condition removes the record and ends its checks.
                If removeRec Then
                    Remove(rec)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class

#End Region
#Region " Classe Record "


''' <summary>
''' Representa um objeto da Classe Cae
''' </summary>
<Serializable()> _
Public Class Cae
    Inherits ActiveRecord(Of Cae)

#Region ".ctors e Overloads"

    ''' <summary>
    ''' Schema, then defaults, then MarkNew, so the next Save inserts.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub


    ''' <summary>
    ''' Replaces SetDefaults with ForceDefaults when True and applies no defaults when False.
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
    ''' keyID is matched against PK_CAE.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub


    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region

#Region "Schema Acessor"
    ''' <summary>
    ''' Builds the schema on demand if no constructor has run yet.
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
        ' Runs the build and the provider registration a single time.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("CAE", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_Cae As New TableSchema.TableColumn(schema)
            colvarPk_Cae.ColumnName = "PK_CAE"
            ' Int16 here is why Pk_Cae and the Update key parameter are Short.
            colvarPk_Cae.DataType = DbType.Int16
            colvarPk_Cae.MaxLength = 0
            colvarPk_Cae.AutoIncrement = True
            colvarPk_Cae.IsNullable = False
            colvarPk_Cae.IsPrimaryKey = True
            colvarPk_Cae.IsForeignKey = False
            colvarPk_Cae.IsReadOnly = False
            schema.Columns.Add(colvarPk_Cae)

            Dim colvarCaeX As New TableSchema.TableColumn(schema)
            colvarCaeX.ColumnName = "CAE"
            colvarCaeX.DataType = DbType.String
            colvarCaeX.MaxLength = 34
            colvarCaeX.AutoIncrement = False
            colvarCaeX.IsNullable = True
            colvarCaeX.IsPrimaryKey = False
            colvarCaeX.IsForeignKey = False
            colvarCaeX.IsReadOnly = False
            schema.Columns.Add(colvarCaeX)

            Dim colvarId_Dre As New TableSchema.TableColumn(schema)
            colvarId_Dre.ColumnName = "ID_DRE"
            colvarId_Dre.DataType = DbType.Int16
            colvarId_Dre.MaxLength = 0
            colvarId_Dre.AutoIncrement = False
            colvarId_Dre.IsNullable = True
            colvarId_Dre.IsPrimaryKey = False
            colvarId_Dre.IsForeignKey = False
            colvarId_Dre.IsReadOnly = False
            schema.Columns.Add(colvarId_Dre)

            ' Positions follow the Add order: PK_CAE 0, CAE 1, ID_DRE 2.
            BaseSchema = schema
            'add this schema to the provider
            '(so we can query it by the table name)
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("CAE", schema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Propriedades de Cae"

    <XmlAttribute("Pk_Cae")> _
        Public Property Pk_Cae() As Short
        Get
            Return GetColumnValue(Of Short)(Columns.Pk_Cae)
        End Get
        Set(ByVal value As Short)
            SetColumnValue(Columns.Pk_Cae, value)
        End Set
    End Property


    ''' <summary>
    ''' Stored under "CAE" from Columns.CaeX.
    ''' </summary>
    <XmlAttribute("CaeX")> _
    Public Overloads Property CaeX() As String
        Get
            Return GetColumnValue(Of String)(Columns.CaeX)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CaeX, value)
        End Set
    End Property


    <XmlAttribute("Id_Dre")> _
    Public Overloads Property Id_Dre() As Short
        Get
            ' NULL is read as Short? without a value and returned as 0, so a stored 0 and a NULL
            ' look the same here. Id_DreHasValue tells them apart.
            Dim ret As Short? = GetColumnValue(Of System.Nullable(Of Short))(Columns.Id_Dre)
            If Not ret.HasValue Then
                Return 0
            Else
                Return ret.Value
            End If
        End Get
        Set(ByVal value As Short)
            SetColumnValue(Columns.Id_Dre, value)
        End Set
    End Property


    ''' <summary>
    ''' Excluded from XML; it only reports or changes the NULL state of ID_DRE.
    ''' </summary>
    <XmlIgnore()> _
    Public Overloads Property Id_DreHasValue() As Boolean
        Get
            If (GetColumnValue(Of System.Nullable(Of Short))(Columns.Id_Dre)).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As System.Nullable(Of Short) = GetColumnValue(Of System.Nullable(Of Short))(Columns.Id_Dre)
            ' False stores NULL. True stores 0 only when the column is NULL; an existing value
            ' such as 12 is left as it is. For example, NULL then True gives 0, and 12 then False
            ' gives NULL.
            If Not value Then
                SetColumnValue(Columns.Id_Dre, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Id_Dre, 0)
            End If
        End Set
    End Property

#End Region

#Region "Métodos Públicos"
    ''' <summary>
    ''' Id_Dre is a Short, so every insert writes a number to ID_DRE, never NULL; the key comes from
    ''' the database.
    ''' </summary>
    Public Shared Sub Insert(ByVal varCaeX As String, ByVal varId_Dre As Short)
        Dim item As New Cae()

        item.CaeX = varCaeX

        item.Id_Dre = varId_Dre


        ' Uses the web request's user name when there is an HTTP context, otherwise the thread
        ' principal's.
        If Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


    ''' <summary>
    ''' The record is built, not loaded. IsNew = False below makes Save update the row whose key is
    ''' varPk_Cae.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Cae As Short, ByVal varCaeX As String, ByVal varId_Dre As Short)
        Dim item As New Cae()

        item.Pk_Cae = varPk_Cae

        item.CaeX = varCaeX

        item.Id_Dre = varId_Dre

        item.IsNew = False

        If Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Acessar Columns"
    ''' <summary>
    ''' Accessors depend on the column order in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_CaeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property


    Public Shared ReadOnly Property CaeXColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property


    Public Shared ReadOnly Property Id_DreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

#End Region

#Region "Propriedades e Enumerador Colunas"
    ''' <summary>
    ''' x satisfies the rule that a structure has an instance field. CaeX maps to the database name
    ''' "CAE".
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Cae As String = "PK_CAE"
        Public Shared CaeX As String = "CAE"
        Public Shared Id_Dre As String = "ID_DRE"
    End Structure
#End Region

End Class
#End Region

End Namespace
