' Maps the dbo table BP_Bancos onto a SubSonic active record and list. The table has an
' auto-increment integer key and five nullable AnsiString columns of 50 or 255 characters,
' including the start and end of activity, which are kept as text rather than dates. Bp_Banco
' builds and registers the column schema once, and each property reads or writes its value by the
' database column name held in Columns. Insert and Update fill a new record object and save it
' under the current user's name. Bp_BancoCollection.Filter removes records from a loaded list in
' memory when they fail an equality condition.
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
''' Representa uma colecçao de objetos da Classe Bp_Banco
''' </summary>
<Serializable()> _
Public Class Bp_BancoCollection
    Inherits ActiveList(Of Bp_Banco, Bp_BancoCollection)


    ''' <summary>
    ''' Implementação do método <c>Filter</c> como parte da interface <c>IActiveList</c>
    ''' </summary>
    Public Function Filter() As Bp_BancoCollection
        ' Runs from the last index down. With records at 0, 1 and 2, removing record 2 leaves 0
        ' and 1 unvisited and unmoved. A forward loop would jump past the record that slides into
        ' a removed slot.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim rec As Bp_Banco = Me(i)
            ' Conditions are checked in order against the same record; an empty wheres list
            ' removes nothing.
            For Each col As Where In wheres
                Dim removeRec As Boolean = False
                ' The lookup is by property name and ignores case: "Npc" matches, and so does the
                ' database name "NPC" in Columns.
                Dim pi As Reflection.PropertyInfo = rec.GetType().GetProperty(col.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(rec, Nothing)
                    ' A condition whose Comparison is not Equals is passed over and keeps the
                    ' record.
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares both value and type. A condition Codigo =
                            ' "A1" keeps a record whose Codigo is "A1" and drops one whose Codigo
                            ' is Nothing or "a1".
                            If Not Object.Equals(val, col.ParameterValue) Then
                                removeRec = True
                            End If
                    End Select
                End If
                ' After the first failed condition the record is gone, so Exit For stops testing
                ' it.
                If removeRec Then
                    Remove(rec)
                    Exit For
                End If
            Next
        Next
        ' Returns this same list, now pruned.
        Return Me
    End Function
End Class

#End Region
#Region " Classe Record "


''' <summary>
''' Representa um objeto da Classe Bp_Banco
''' </summary>
<Serializable()> _
Public Class Bp_Banco
    Inherits ActiveRecord(Of Bp_Banco)

#Region ".ctors e Overloads"

    ''' <summary>
    ''' The schema must exist before SetDefaults and loading, since both work over the column list
    ''' GetTableSchema builds. MarkNew then makes Save insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub


    ''' <summary>
    ''' SetDefaults is not called here. True applies ForceDefaults; False leaves the columns without
    ''' defaults.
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
    ''' Fills the record from the row whose PK_BPBanco equals keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName should be a database name from Columns, such as Columns.Codigo.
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
    ''' Schema builds itself on first access, so shared members can be used before any instance
    ''' exists.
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
        ' Guarded so the columns are built and the table registered only once.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("BP_Bancos", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_BPBanco As New TableSchema.TableColumn(schema)
            ' Key column: the database generates PK_BPBanco on insert and does not allow NULL.
            colvarPk_BPBanco.ColumnName = "PK_BPBanco"
            colvarPk_BPBanco.DataType = DbType.Int32
            colvarPk_BPBanco.MaxLength = 0
            colvarPk_BPBanco.AutoIncrement = True
            colvarPk_BPBanco.IsNullable = False
            colvarPk_BPBanco.IsPrimaryKey = True
            colvarPk_BPBanco.IsForeignKey = False
            colvarPk_BPBanco.IsReadOnly = False
            schema.Columns.Add(colvarPk_BPBanco)

            Dim colvarNpc As New TableSchema.TableColumn(schema)
            colvarNpc.ColumnName = "NPC"
            ' AnsiString marks these as non-Unicode text columns, unlike the String columns of
            ' other tables here.
            colvarNpc.DataType = DbType.AnsiString
            colvarNpc.MaxLength = 50
            colvarNpc.AutoIncrement = False
            colvarNpc.IsNullable = True
            colvarNpc.IsPrimaryKey = False
            colvarNpc.IsForeignKey = False
            colvarNpc.IsReadOnly = False
            schema.Columns.Add(colvarNpc)

            Dim colvarCodigo As New TableSchema.TableColumn(schema)
            colvarCodigo.ColumnName = "Codigo"
            colvarCodigo.DataType = DbType.AnsiString
            colvarCodigo.MaxLength = 50
            colvarCodigo.AutoIncrement = False
            colvarCodigo.IsNullable = True
            colvarCodigo.IsPrimaryKey = False
            colvarCodigo.IsForeignKey = False
            colvarCodigo.IsReadOnly = False
            schema.Columns.Add(colvarCodigo)

            Dim colvarDesignacao As New TableSchema.TableColumn(schema)
            colvarDesignacao.ColumnName = "Designacao"
            colvarDesignacao.DataType = DbType.AnsiString
            colvarDesignacao.MaxLength = 255
            colvarDesignacao.AutoIncrement = False
            colvarDesignacao.IsNullable = True
            colvarDesignacao.IsPrimaryKey = False
            colvarDesignacao.IsForeignKey = False
            colvarDesignacao.IsReadOnly = False
            ' Designacao is the only column allowing 255 characters; the other text columns allow
            ' 50.
            schema.Columns.Add(colvarDesignacao)

            Dim colvarInicioActividade As New TableSchema.TableColumn(schema)
            colvarInicioActividade.ColumnName = "InicioActividade"
            colvarInicioActividade.DataType = DbType.AnsiString
            colvarInicioActividade.MaxLength = 50
            colvarInicioActividade.AutoIncrement = False
            colvarInicioActividade.IsNullable = True
            colvarInicioActividade.IsPrimaryKey = False
            colvarInicioActividade.IsForeignKey = False
            colvarInicioActividade.IsReadOnly = False
            schema.Columns.Add(colvarInicioActividade)

            Dim colvarFimActividade As New TableSchema.TableColumn(schema)
            colvarFimActividade.ColumnName = "FimActividade"
            colvarFimActividade.DataType = DbType.AnsiString
            colvarFimActividade.MaxLength = 50
            colvarFimActividade.AutoIncrement = False
            colvarFimActividade.IsNullable = True
            colvarFimActividade.IsPrimaryKey = False
            colvarFimActividade.IsForeignKey = False
            colvarFimActividade.IsReadOnly = False
            ' Indexes follow this Add order: key 0, NPC 1, Codigo 2, Designacao 3,
            ' InicioActividade 4, FimActividade 5.
            schema.Columns.Add(colvarFimActividade)

            BaseSchema = schema
            'add this schema to the provider
            '(so we can query it by the table name)
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("BP_Bancos", schema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Query bound to BP_Bancos; calling Schema first means the table is already registered with
    ''' the provider.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Propriedades de Bp_Banco"

    ''' <summary>
    ''' The XML attribute name uses the property's casing, while the stored value is under
    ''' "PK_BPBanco".
    ''' </summary>
    <XmlAttribute("Pk_BPBanco")> _
        Public Property Pk_BPBanco() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_BPBanco)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_BPBanco, value)
        End Set
    End Property


    ''' <summary>
    ''' Stored under "NPC", which differs from the property name only in case.
    ''' </summary>
    <XmlAttribute("Npc")> _
    Public Overloads Property Npc() As String
        Get
            Return GetColumnValue(Of String)(Columns.Npc)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Npc, value)
        End Set
    End Property


    <XmlAttribute("Codigo")> _
    Public Overloads Property Codigo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Codigo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Codigo, value)
        End Set
    End Property


    <XmlAttribute("Designacao")> _
    Public Overloads Property Designacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Designacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Designacao, value)
        End Set
    End Property


    <XmlAttribute("InicioActividade")> _
    Public Overloads Property InicioActividade() As String
        Get
            Return GetColumnValue(Of String)(Columns.InicioActividade)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.InicioActividade, value)
        End Set
    End Property


    <XmlAttribute("FimActividade")> _
    Public Overloads Property FimActividade() As String
        Get
            Return GetColumnValue(Of String)(Columns.FimActividade)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.FimActividade, value)
        End Set
    End Property

#End Region

#Region "Métodos Públicos"
    ''' <summary>
    ''' No key parameter: PK_BPBanco is auto-increment, so the new row gets its key from the
    ''' database.
    ''' </summary>
    Public Shared Sub Insert(ByVal varNpc As String, ByVal varCodigo As String, ByVal varDesignacao As String, ByVal varInicioActividade As String, ByVal varFimActividade As String)
        Dim item As New Bp_Banco()

        item.Npc = varNpc

        item.Codigo = varCodigo

        item.Designacao = varDesignacao

        item.InicioActividade = varInicioActividade

        item.FimActividade = varFimActividade


        ' Current is HttpContext.Current through the Imports. In a web request the request user's
        ' name goes to Save, and elsewhere Thread.CurrentPrincipal's name.
        If Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


    ''' <summary>
    ''' All five text columns are passed, so the caller supplies every value, not only the changed
    ''' ones.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_BPBanco As Integer, ByVal varNpc As String, ByVal varCodigo As String, ByVal varDesignacao As String, ByVal varInicioActividade As String, ByVal varFimActividade As String)
        Dim item As New Bp_Banco()

        item.Pk_BPBanco = varPk_BPBanco

        item.Npc = varNpc

        item.Codigo = varCodigo

        item.Designacao = varDesignacao

        item.InicioActividade = varInicioActividade

        item.FimActividade = varFimActividade

        ' Without this line Save would see a new record and insert it. With it, Save treats the
        ' record as the existing row keyed by varPk_BPBanco.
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
    ''' Returns by index, so reordering the Add calls in GetTableSchema changes what each accessor
    ''' returns.
    ''' </summary>
    Public Shared ReadOnly Property Pk_BPBancoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property


    Public Shared ReadOnly Property NpcColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property


    Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property


    Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property


    Public Shared ReadOnly Property InicioActividadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property


    Public Shared ReadOnly Property FimActividadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

#End Region

#Region "Propriedades e Enumerador Colunas"
    ''' <summary>
    ''' x only meets the rule that a structure has an instance field. The shared strings are the
    ''' database column names the properties use.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_BPBanco As String = "PK_BPBanco"
        Public Shared Npc As String = "NPC"
        Public Shared Codigo As String = "Codigo"
        Public Shared Designacao As String = "Designacao"
        Public Shared InicioActividade As String = "InicioActividade"
        Public Shared FimActividade As String = "FimActividade"
    End Structure
#End Region

End Class
#End Region

End Namespace
