' Maps the dbo.UtilVencimentos table through SubSonic's ActiveRecord. UtilVencimento builds the
' table's column schema, registers it with the SubSonicProviderGestRec provider, and exposes each
' column as a typed property that is read and written by the column names held in Columns. Every
' constructor builds the schema before it touches any value, so defaults and loads can find their
' columns. The shared Insert and Update methods fill a fresh record and save it under the current
' web or thread user name. UtilVencimentoCollection adds an in-memory Filter that drops items not
' matching its equality conditions.
Option Strict Off
Option Explicit On

Imports SubSonic
#If DEBUG Then
Imports System.Diagnostics
#End If
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization


Namespace LorroTix.DALGESTREC

    ''' <summary>
    ''' Strongly-typed collection for the UtilVencimento class.
    ''' </summary>
    <Serializable()> _
    Public Class UtilVencimentoCollection
        Inherits ActiveList(Of UtilVencimento, UtilVencimentoCollection)
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Applies the collection's stored conditions in memory rather than in SQL. An item is
        ''' removed as soon as one Equals condition does not match it, so only items that satisfy
        ''' every Equals condition stay. Conditions with any other comparison are skipped and never
        ''' remove an item. The same collection is returned, so calls can be chained.
        ''' </summary>
        Public Function Filter() As UtilVencimentoCollection
            ' Walks backwards so that removing the current item does not shift the positions of
            ' items still to be visited.
            For i As Integer = Count - 1 To 0 Step -1
                Dim item As UtilVencimento = Me(i)
                For Each wh As Where In wheres

                    ' found means a mismatch was found, not a match; it stays False when the
                    ' comparison is not Equals or the property cannot be read.
                    Dim found As Boolean = False
                    ' The condition's column name is looked up as a property name on the item, and
                    ' that lookup ignores case, so it has to match a property name apart from case.
                    Dim prop As Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    ' For example, a condition on column "ID" resolves to property Id, and one on
                    ' "ID_Funcionario" resolves to Id_Funcionario.
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        Select Case wh.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares the boxed type as well as the value, so a
                                ' condition holding 5 as a Long does not equal an Integer property
                                ' of 5, and that item is removed; two Nothing values count as
                                ' equal.
                                If Not Object.Equals(val, wh.ParameterValue) Then
                                    found = True
                                End If
                            Case Else
                                Exit Select
                        End Select
                    End If
                    If found Then
                        ' Leaving the inner loop right after removal stops later conditions from
                        ' trying to remove the same item again.
                        Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the dbo.UtilVencimentos table.
    ''' </summary>
    <Serializable()> _
    Public Class UtilVencimento
        Inherits ActiveRecord(Of UtilVencimento)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' A record built this way gets the schema and the values from SetDefaults, and is marked
        ''' new so that Save inserts it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Skips SetDefaults; ForceDefaults is called only when useDatabaseDefaults is True, and
        ''' the record is marked new either way.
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
        ''' Loads the row whose primary key ID equals keyID; the defaults are set first and are then
        ''' overwritten by whatever the load finds.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by any column named as in Columns, for example Columns.Login, instead of by the
        ''' key.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this first, so the shared schema exists before defaults or loads
        ''' look up any column.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Builds the schema on first access while BaseSchema is still Nothing, so shared members
        ''' such as CreateQuery and the typed column properties work before any instance exists.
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
            ' This guard means calls after the first neither rebuild the column list nor register
            ' the table with the provider again.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("UtilVencimentos", TableType.Table, DataService.GetInstance("SubSonicProviderGestRec"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns
                Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                ' ID is an auto-increment primary key, so the database assigns it on insert;
                ' Insert never sets it, and Update needs it to find the row.
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False
                schemaTable.Columns.Add(colvarId)

                Dim colvarId_Funcionario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarId_Funcionario.ColumnName = "ID_Funcionario"
                colvarId_Funcionario.DataType = DbType.Int32
                colvarId_Funcionario.MaxLength = 0
                colvarId_Funcionario.AutoIncrement = False
                ' This is the only nullable column apart from the dates; the Id_Funcionario
                ' property reports null as 0, and Id_FuncionarioHasValue tells the two apart.
                colvarId_Funcionario.IsNullable = True
                colvarId_Funcionario.IsPrimaryKey = False
                colvarId_Funcionario.IsForeignKey = False
                colvarId_Funcionario.IsReadOnly = False
                schemaTable.Columns.Add(colvarId_Funcionario)

                Dim colvarLogin As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarLogin.ColumnName = "Login"
                ' AnsiString with MaxLength 50 describes non-Unicode text of up to 50 characters;
                ' Senha has the same limits, and Nome allows 255.
                colvarLogin.DataType = DbType.AnsiString
                colvarLogin.MaxLength = 50
                colvarLogin.AutoIncrement = False
                colvarLogin.IsNullable = False
                colvarLogin.IsPrimaryKey = False
                colvarLogin.IsForeignKey = False
                colvarLogin.IsReadOnly = False
                schemaTable.Columns.Add(colvarLogin)

                Dim colvarNome As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNome.ColumnName = "Nome"
                colvarNome.DataType = DbType.AnsiString
                colvarNome.MaxLength = 255
                colvarNome.AutoIncrement = False
                colvarNome.IsNullable = False
                colvarNome.IsPrimaryKey = False
                colvarNome.IsForeignKey = False
                colvarNome.IsReadOnly = False
                schemaTable.Columns.Add(colvarNome)

                Dim colvarSenha As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSenha.ColumnName = "Senha"
                colvarSenha.DataType = DbType.AnsiString
                colvarSenha.MaxLength = 50
                colvarSenha.AutoIncrement = False
                colvarSenha.IsNullable = False
                colvarSenha.IsPrimaryKey = False
                colvarSenha.IsForeignKey = False
                colvarSenha.IsReadOnly = False
                schemaTable.Columns.Add(colvarSenha)

                Dim colvarTipo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTipo.ColumnName = "Tipo"
                ' Int16 matches the Short type of the Tipo property.
                colvarTipo.DataType = DbType.Int16
                colvarTipo.MaxLength = 0
                colvarTipo.AutoIncrement = False
                colvarTipo.IsNullable = False
                colvarTipo.IsPrimaryKey = False
                colvarTipo.IsForeignKey = False
                colvarTipo.IsReadOnly = False
                schemaTable.Columns.Add(colvarTipo)

                Dim colvarUltimaEntrada As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarUltimaEntrada.ColumnName = "UltimaEntrada"
                colvarUltimaEntrada.DataType = DbType.DateTime
                colvarUltimaEntrada.MaxLength = 0
                colvarUltimaEntrada.AutoIncrement = False
                ' All four date columns are nullable; their properties return a fixed fallback
                ' date whenever the column is null.
                colvarUltimaEntrada.IsNullable = True
                colvarUltimaEntrada.IsPrimaryKey = False
                colvarUltimaEntrada.IsForeignKey = False
                colvarUltimaEntrada.IsReadOnly = False
                schemaTable.Columns.Add(colvarUltimaEntrada)

                Dim colvarUltimaSaida As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarUltimaSaida.ColumnName = "UltimaSaida"
                colvarUltimaSaida.DataType = DbType.DateTime
                colvarUltimaSaida.MaxLength = 0
                colvarUltimaSaida.AutoIncrement = False
                colvarUltimaSaida.IsNullable = True
                colvarUltimaSaida.IsPrimaryKey = False
                colvarUltimaSaida.IsForeignKey = False
                colvarUltimaSaida.IsReadOnly = False
                schemaTable.Columns.Add(colvarUltimaSaida)

                Dim colvarUltimaEntradaWeb As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarUltimaEntradaWeb.ColumnName = "UltimaEntradaWeb"
                colvarUltimaEntradaWeb.DataType = DbType.DateTime
                colvarUltimaEntradaWeb.MaxLength = 0
                colvarUltimaEntradaWeb.AutoIncrement = False
                colvarUltimaEntradaWeb.IsNullable = True
                colvarUltimaEntradaWeb.IsPrimaryKey = False
                colvarUltimaEntradaWeb.IsForeignKey = False
                colvarUltimaEntradaWeb.IsReadOnly = False
                schemaTable.Columns.Add(colvarUltimaEntradaWeb)

                Dim colvarUltimaSaidaWeb As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarUltimaSaidaWeb.ColumnName = "UltimaSaidaWeb"
                colvarUltimaSaidaWeb.DataType = DbType.DateTime
                colvarUltimaSaidaWeb.MaxLength = 0
                colvarUltimaSaidaWeb.AutoIncrement = False
                colvarUltimaSaidaWeb.IsNullable = True
                colvarUltimaSaidaWeb.IsPrimaryKey = False
                colvarUltimaSaidaWeb.IsForeignKey = False
                colvarUltimaSaidaWeb.IsReadOnly = False
                schemaTable.Columns.Add(colvarUltimaSaidaWeb)

                ' Assigning BaseSchema is what makes the Schema property stop calling SetSQLProps
                ' on later reads.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGestRec").AddSchema("UtilVencimentos", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Starts a SubSonic Query over this table from Schema, building the schema first if
        ''' needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Id")> _
        Public Property Id() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Id, value)
            End Set
        End Property

        <XmlAttribute("Id_Funcionario")> _
        Public Property Id_Funcionario() As Integer
            Get
                ' A null column comes back as Nothing and is returned as 0, so a stored 0 cannot
                ' be told apart from null without Id_FuncionarioHasValue.
                Dim tmpValue As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Funcionario)
                If tmpValue.HasValue Then
                    Return tmpValue.Value
                End If
                ' else section
                Return 0
            End Get
            Set(value As Integer)
                ' The setter takes a plain Integer, so this property can store 0 but never null;
                ' clearing the column goes through Id_FuncionarioHasValue.
                SetColumnValue(Columns.Id_Funcionario, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Id_FuncionarioHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Integer?)(Columns.Id_Funcionario) Is Nothing
            End Get
            Set(value As Boolean)
                Dim tempProp = GetColumnValue(Of Integer?)(Columns.Id_Funcionario)
                ' Setting False clears the column to null, while setting True stores 0 only when
                ' the column is null and leaves an existing value alone. For example, a null
                ' column set to True becomes 0, and a column holding 7 keeps 7.
                If Not value Then
                    'just set to null
                    SetColumnValue(Columns.Id_Funcionario, Nothing)
                ElseIf value And tempProp Is Nothing Then
                    'hack to force a default
                    SetColumnValue(Columns.Id_Funcionario, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Login")> _
        Public Property Login() As String
            Get
                Return GetColumnValue(Of String)(Columns.Login)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Login, value)
            End Set
        End Property

        <XmlAttribute("Nome")> _
        Public Property Nome() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property

        <XmlAttribute("Senha")> _
        Public Property Senha() As String
            Get
                Return GetColumnValue(Of String)(Columns.Senha)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Senha, value)
            End Set
        End Property

        <XmlAttribute("Tipo")> _
        Public Property Tipo() As Short
            Get
                Return GetColumnValue(Of Short)(Columns.Tipo)
            End Get
            Set(value As Short)
                SetColumnValue(Columns.Tipo, value)
            End Set
        End Property

        <XmlAttribute("UltimaEntrada")> _
        Public Property UltimaEntrada() As Date
            Get
                ' Null maps to the fixed fallback date, the same one UltimaEntradaHasValue stores
                ' when set to True on a null column; a stored value equal to that date therefore
                ' reads the same as null through this getter.
                Dim tmpValue As Date? = GetColumnValue(Of Date?)(Columns.UltimaEntrada)
                If tmpValue.HasValue Then
                    Return tmpValue.Value
                End If
                ' else section
                Return #1/1/1900#
            End Get
            Set(value As Date)
                SetColumnValue(Columns.UltimaEntrada, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property UltimaEntradaHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Date?)(Columns.UltimaEntrada) Is Nothing
            End Get
            Set(value As Boolean)
                Dim tempProp = GetColumnValue(Of Date?)(Columns.UltimaEntrada)
                If Not value Then
                    'just set to null
                    SetColumnValue(Columns.UltimaEntrada, Nothing)
                ElseIf value And tempProp Is Nothing Then
                    'hack to force a default
                    SetColumnValue(Columns.UltimaEntrada, #1/1/1900#)
                End If
            End Set
        End Property

        ''' <summary>
        ''' UltimaSaida, UltimaEntradaWeb and UltimaSaidaWeb follow the same nullable-date pattern
        ''' as UltimaEntrada and its HasValue companion.
        ''' </summary>
        <XmlAttribute("UltimaSaida")> _
        Public Property UltimaSaida() As Date
            Get
                Dim tmpValue As Date? = GetColumnValue(Of Date?)(Columns.UltimaSaida)
                If tmpValue.HasValue Then
                    Return tmpValue.Value
                End If
                ' else section
                Return #1/1/1900#
            End Get
            Set(value As Date)
                SetColumnValue(Columns.UltimaSaida, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property UltimaSaidaHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Date?)(Columns.UltimaSaida) Is Nothing
            End Get
            Set(value As Boolean)
                Dim tempProp = GetColumnValue(Of Date?)(Columns.UltimaSaida)
                If Not value Then
                    'just set to null
                    SetColumnValue(Columns.UltimaSaida, Nothing)
                ElseIf value And tempProp Is Nothing Then
                    'hack to force a default
                    SetColumnValue(Columns.UltimaSaida, #1/1/1900#)
                End If
            End Set
        End Property

        <XmlAttribute("UltimaEntradaWeb")> _
        Public Property UltimaEntradaWeb() As Date
            Get
                Dim tmpValue As Date? = GetColumnValue(Of Date?)(Columns.UltimaEntradaWeb)
                If tmpValue.HasValue Then
                    Return tmpValue.Value
                End If
                ' else section
                Return #1/1/1900#
            End Get
            Set(value As Date)
                SetColumnValue(Columns.UltimaEntradaWeb, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property UltimaEntradaWebHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Date?)(Columns.UltimaEntradaWeb) Is Nothing
            End Get
            Set(value As Boolean)
                Dim tempProp = GetColumnValue(Of Date?)(Columns.UltimaEntradaWeb)
                If Not value Then
                    'just set to null
                    SetColumnValue(Columns.UltimaEntradaWeb, Nothing)
                ElseIf value And tempProp Is Nothing Then
                    'hack to force a default
                    SetColumnValue(Columns.UltimaEntradaWeb, #1/1/1900#)
                End If
            End Set
        End Property

        <XmlAttribute("UltimaSaidaWeb")> _
        Public Property UltimaSaidaWeb() As Date
            Get
                Dim tmpValue As Date? = GetColumnValue(Of Date?)(Columns.UltimaSaidaWeb)
                If tmpValue.HasValue Then
                    Return tmpValue.Value
                End If
                ' else section
                Return #1/1/1900#
            End Get
            Set(value As Date)
                SetColumnValue(Columns.UltimaSaidaWeb, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property UltimaSaidaWebHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Date?)(Columns.UltimaSaidaWeb) Is Nothing
            End Get
            Set(value As Boolean)
                Dim tempProp = GetColumnValue(Of Date?)(Columns.UltimaSaidaWeb)
                If Not value Then
                    'just set to null
                    SetColumnValue(Columns.UltimaSaidaWeb, Nothing)
                ElseIf value And tempProp Is Nothing Then
                    'hack to force a default
                    SetColumnValue(Columns.UltimaSaidaWeb, #1/1/1900#)
                End If
            End Set
        End Property

#End Region

#Region "Shared Methods"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        ''' <param name="varId_Funcionario"></param>
        ''' <param name="varLogin"></param>
        ''' <param name="varNome"></param>
        ''' <param name="varSenha"></param>
        ''' <param name="varTipo"></param>
        ''' <param name="varUltimaEntrada"></param>
        ''' <param name="varUltimaSaida"></param>
        ''' <param name="varUltimaEntradaWeb"></param>
        ''' <param name="varUltimaSaidaWeb"></param>
        Public Shared Sub Insert(varId_Funcionario As Integer, varLogin As String, varNome As String, varSenha As String, varTipo As Short, varUltimaEntrada As Date, _
            varUltimaSaida As Date, varUltimaEntradaWeb As Date, varUltimaSaidaWeb As Date)
            ' The record is created with defaults and marked new, so Save issues an insert; ID is
            ' left for the database to assign.
            Dim item As New UtilVencimento()

            ' Each nullable column gets a concrete value here, an integer for Id_Funcionario and a
            ' date for each date column, so Insert cannot write null to any of them.
            item.Id_Funcionario = varId_Funcionario

            item.Login = varLogin

            item.Nome = varNome

            item.Senha = varSenha

            item.Tipo = varTipo

            item.UltimaEntrada = varUltimaEntrada

            item.UltimaSaida = varUltimaSaida

            item.UltimaEntradaWeb = varUltimaEntradaWeb

            item.UltimaSaidaWeb = varUltimaSaidaWeb

            ' Inside a web request the saving user is the request user's name; outside one, the
            ' current thread principal's name is used.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        ''' <param name="varId"></param>
        ''' <param name="varId_Funcionario"></param>
        ''' <param name="varLogin"></param>
        ''' <param name="varNome"></param>
        ''' <param name="varSenha"></param>
        ''' <param name="varTipo"></param>
        ''' <param name="varUltimaEntrada"></param>
        ''' <param name="varUltimaSaida"></param>
        ''' <param name="varUltimaEntradaWeb"></param>
        ''' <param name="varUltimaSaidaWeb"></param>
        Public Shared Sub Update(varId As Integer, varId_Funcionario As Integer, varLogin As String, varNome As String, varSenha As String, varTipo As Short, varUltimaEntrada As Date, _
            varUltimaSaida As Date, varUltimaEntradaWeb As Date, varUltimaSaidaWeb As Date)
            ' Nothing is loaded from the database first; the record is built only from the
            ' arguments, so every column is written with the values passed in.
            Dim item As New UtilVencimento()
            item.Id = varId
            item.Id_Funcionario = varId_Funcionario

            item.Login = varLogin

            item.Nome = varNome

            item.Senha = varSenha

            item.Tipo = varTipo

            item.UltimaEntrada = varUltimaEntrada

            item.UltimaSaida = varUltimaSaida

            item.UltimaEntradaWeb = varUltimaEntradaWeb

            item.UltimaSaidaWeb = varUltimaSaidaWeb

            ' Clearing IsNew, which the constructor had set through MarkNew, turns the following
            ' Save into an update of the row with ID varId instead of an insert.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Index 0 follows the order of Columns.Add in GetTableSchema; the other typed column
        ''' properties use the same order, up to index 9.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Id_FuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property LoginColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property SenhaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property UltimaEntradaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property UltimaSaidaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property UltimaEntradaWebColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property UltimaSaidaWebColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Holds column names as written in the schema. The property getters and setters pass them
        ''' to GetColumnValue and SetColumnValue, so each must equal the matching ColumnName in
        ''' GetTableSchema; for example, Id holds "ID".
        ''' </summary>
        Public Structure Columns

            Public x As Integer
            Public Shared Id As String = "ID"
            Public Shared Id_Funcionario As String = "ID_Funcionario"
            Public Shared Login As String = "Login"
            Public Shared Nome As String = "Nome"
            Public Shared Senha As String = "Senha"
            Public Shared Tipo As String = "Tipo"
            Public Shared UltimaEntrada As String = "UltimaEntrada"
            Public Shared UltimaSaida As String = "UltimaSaida"
            Public Shared UltimaEntradaWeb As String = "UltimaEntradaWeb"
            Public Shared UltimaSaidaWeb As String = "UltimaSaidaWeb"

        End Structure

#End Region

    End Class
End Namespace
