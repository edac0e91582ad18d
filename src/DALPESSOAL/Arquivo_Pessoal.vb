' Maps the dbo table Arquivo, with an auto-increment integer key and two short text columns, onto
' a SubSonic active record and a matching list type. Arquivo builds its column schema once,
' registers it with the data provider, and reads and writes each field through the database column
' names held in Columns. The shared Insert and Update helpers fill a fresh record and save it
' under the current user's name. ArquivoCollection.Filter prunes a list that is already loaded, in
' memory, against its Where conditions.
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
''' Representa uma colecçao de objetos da Classe Arquivo
''' </summary>
<Serializable()> _
Public Class ArquivoCollection
    Inherits ActiveList(Of Arquivo, ArquivoCollection)


    ''' <summary>
    ''' Implementação do método <c>Filter</c> como parte da interface <c>IActiveList</c>
    ''' </summary>
    Public Function Filter() As ArquivoCollection
        ' Walks backwards so Remove only shifts items already visited; going forwards would skip
        ' the record after each removed one. If wheres is empty, every record stays.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim rec As Arquivo = Me(i)
            For Each col As Where In wheres
                Dim removeRec As Boolean = False
                ' ColumnName is matched against a property name, ignoring case, so "Pk_Arquivo"
                ' finds the property and so does the database name "PK_Arquivo" held in Columns.
                Dim pi As Reflection.PropertyInfo = rec.GetType().GetProperty(col.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(rec, Nothing)
                    ' Only Equals comparisons are tested, so a condition with any other Comparison
                    ' never removes a record.
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            ' The condition value must have the property's own type: Pk_Arquivo is
                            ' an Integer, so Integer 7 matches key 7, but Long 7 does not and the
                            ' record is dropped.
                            If Not Object.Equals(val, col.ParameterValue) Then
                                removeRec = True
                            End If
                    End Select
                End If
                ' One failed condition is enough to drop a record, so its remaining conditions are
                ' skipped.
                If removeRec Then
                    Remove(rec)
                    Exit For
                End If
            Next
        Next
        ' The same list is returned after being changed in place.
        Return Me
    End Function
End Class

#End Region
#Region " Classe Record "


''' <summary>
''' Representa um objeto da Classe Arquivo
''' </summary>
<Serializable()> _
Public Class Arquivo
    Inherits ActiveRecord(Of Arquivo)

#Region ".ctors e Overloads"

    ''' <summary>
    ''' Builds a blank record for insertion: the schema comes first, then SetDefaults fills the
    ''' columns, and MarkNew makes the next Save an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub


    ''' <summary>
    ''' Skips SetDefaults. With True, ForceDefaults runs instead; with False no defaults are
    ''' applied. Either way the record is marked new.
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
    ''' Loads the row whose PK_Arquivo equals keyID, after defaults have been set.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any column, named as in Columns (for example Columns.Distrito), instead of by the
    ''' key.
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

#Region "Schema Acessor"
    ''' <summary>
    ''' Builds the schema on first use, so CreateQuery and the column accessors work before any
    ''' record has been constructed.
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
        ' IsSchemaInitialized guards the build, so later constructor calls neither rebuild the
        ' columns nor register the table again.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("Arquivo", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_Arquivo As New TableSchema.TableColumn(schema)
            colvarPk_Arquivo.ColumnName = "PK_Arquivo"
            colvarPk_Arquivo.DataType = DbType.Int32
            colvarPk_Arquivo.MaxLength = 0
            colvarPk_Arquivo.AutoIncrement = True
            colvarPk_Arquivo.IsNullable = False
            colvarPk_Arquivo.IsPrimaryKey = True
            colvarPk_Arquivo.IsForeignKey = False
            colvarPk_Arquivo.IsReadOnly = False
            ' The order of the Add calls fixes the indexes the column accessors read: PK_Arquivo
            ' is 0, Distrito 1, Descr 2.
            schema.Columns.Add(colvarPk_Arquivo)

            Dim colvarDistrito As New TableSchema.TableColumn(schema)
            colvarDistrito.ColumnName = "Distrito"
            colvarDistrito.DataType = DbType.String
            colvarDistrito.MaxLength = 2
            colvarDistrito.AutoIncrement = False
            colvarDistrito.IsNullable = True
            colvarDistrito.IsPrimaryKey = False
            colvarDistrito.IsForeignKey = False
            colvarDistrito.IsReadOnly = False
            schema.Columns.Add(colvarDistrito)

            Dim colvarDescr As New TableSchema.TableColumn(schema)
            colvarDescr.ColumnName = "Descr"
            colvarDescr.DataType = DbType.String
            colvarDescr.MaxLength = 21
            colvarDescr.AutoIncrement = False
            colvarDescr.IsNullable = True
            colvarDescr.IsPrimaryKey = False
            colvarDescr.IsForeignKey = False
            colvarDescr.IsReadOnly = False
            schema.Columns.Add(colvarDescr)

            BaseSchema = schema
            'add this schema to the provider
            '(so we can query it by the table name)
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("Arquivo", schema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Propriedades de Arquivo"

    ''' <summary>
    ''' Values are stored under the database names from Columns; the XML attribute uses the property
    ''' name.
    ''' </summary>
    <XmlAttribute("Pk_Arquivo")> _
        Public Property Pk_Arquivo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Arquivo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Arquivo, value)
        End Set
    End Property


    <XmlAttribute("Distrito")> _
    Public Overloads Property Distrito() As String
        Get
            Return GetColumnValue(Of String)(Columns.Distrito)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Distrito, value)
        End Set
    End Property


    <XmlAttribute("Descr")> _
    Public Overloads Property Descr() As String
        Get
            Return GetColumnValue(Of String)(Columns.Descr)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Descr, value)
        End Set
    End Property

#End Region

#Region "Métodos Públicos"
    ''' <summary>
    ''' The key is left unset because PK_Arquivo is auto-increment and the database supplies it.
    ''' </summary>
    Public Shared Sub Insert(ByVal varDistrito As String, ByVal varDescr As String)
        Dim item As New Arquivo()

        item.Distrito = varDistrito

        item.Descr = varDescr


        ' Under ASP.NET the web request's user name goes to Save; otherwise the thread principal's
        ' name does.
        If Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


    ''' <summary>
    ''' Builds a record that is never loaded from the database. Setting IsNew to False makes Save
    ''' treat it as the existing row whose key is varPk_Arquivo.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Arquivo As Integer, ByVal varDistrito As String, ByVal varDescr As String)
        Dim item As New Arquivo()

        item.Pk_Arquivo = varPk_Arquivo

        item.Distrito = varDistrito

        item.Descr = varDescr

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
    ''' Reads by position, so it depends on the Add order in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ArquivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property


    Public Shared ReadOnly Property DistritoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property


    Public Shared ReadOnly Property DescrColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

#End Region

#Region "Propriedades e Enumerador Colunas"
    ''' <summary>
    ''' A Visual Basic structure needs at least one instance field, which x supplies. The shared
    ''' strings are the column names every property passes to GetColumnValue and SetColumnValue.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Arquivo As String = "PK_Arquivo"
        Public Shared Distrito As String = "Distrito"
        Public Shared Descr As String = "Descr"
    End Structure
#End Region

End Class
#End Region

End Namespace
