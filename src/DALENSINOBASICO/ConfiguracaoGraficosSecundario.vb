' Wraps a table with an auto-increment integer key and four nullable integer columns as a SubSonic
' active record, plus a typed list that can filter its loaded records in memory. The table schema
' is built once, lazily, when Schema or any constructor first needs it, and is registered with the
' named provider. Property accessors, typed-column properties and CreateQuery all rely on that
' schema. Each nullable column is exposed as a plain Integer property paired with a HasValue flag.
' Shared Insert and Update build a record, fill every column and save it under the current web or
' thread user's name.
Imports System, System.Collections
Imports System.Collections.Generic
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports SubSonic.Extensions

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Strongly-typed collection for the ConfiguracaoGraficosSecundario class.
''' </summary>
<Serializable()> _
Public Class ConfiguracaoGraficosSecundarioCollection
    Inherits ActiveList(Of ConfiguracaoGraficosSecundario, ConfiguracaoGraficosSecundarioCollection)

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Filters the list in place against the conditions held in wheres and returns the same
    ''' instance. An item is dropped once any condition fails. Example: items with Inicio 1, 2, 1
    ''' and a condition Inicio = 1 leave the two items whose Inicio is 1.
    ''' </summary>
    Public Function Filter() As ConfiguracaoGraficosSecundarioCollection
        ' Walks from the end so removing the item at i does not shift the positions of items not
        ' yet visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ConfiguracaoGraficosSecundario = Me(i)
            For Each col As Where In wheres
                Dim remove As Boolean = False
                ' Conditions are matched by reflection against property names, so a condition's
                ' ColumnName must match a property name, ignoring case.
                Dim propInfo As Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                    Dim val = propInfo.GetValue(item, Nothing)
                    ' Only Equals comparisons are evaluated. Any other comparison leaves remove
                    ' False, so such a condition never removes an item.
                    Select Case col.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares the boxed property value with the parameter,
                            ' so their types must match: Integer 5 does not equal Long 5. Since
                            ' the properties return Integer, a condition whose ParameterValue is
                            ' Nothing never matches.
                            If Not Object.Equals(val, col.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Once the item is removed, its remaining conditions are skipped.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the C_ConfiguracaoGraficosSecundario table.
''' </summary>
<Serializable()> _
Partial Public Class ConfiguracaoGraficosSecundario
    Inherits ActiveRecord(Of ConfiguracaoGraficosSecundario)

    ''' <summary>
    ''' Builds an unsaved record. The schema is set up first, then defaults are applied, then the
    ''' record is marked new so Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' With True, defaults come from ForceDefaults. With False, no defaults are applied at all,
    ''' unlike the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then ForceDefaults()
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()

    End Sub

    ''' <summary>
    ''' Loads the row whose primary key equals keyID. SetSQLProps runs first so the schema exists
    ''' before defaults and loading.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row where the named column equals columnValue, after the same schema and defaults
    ''' setup.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Ensures the schema is built and registered before anything reads columns.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first read if needed. Later reads return the cached BaseSchema.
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
    ''' Private method to retrieve and set the Table Schema and its Columns.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Guards against building and registering the schema more than once.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("C_ConfiguracaoGraficosSecundario", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'setup PK column
            Dim colvarPk_ConfiguracaoGraficosSecundario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_ConfiguracaoGraficosSecundario.ColumnName = "PK_ConfiguracaoGraficosSecundario"
            colvarPk_ConfiguracaoGraficosSecundario.DataType = DbType.Int32
            colvarPk_ConfiguracaoGraficosSecundario.MaxLength = 0
            colvarPk_ConfiguracaoGraficosSecundario.AutoIncrement = True
            colvarPk_ConfiguracaoGraficosSecundario.IsNullable = False
            colvarPk_ConfiguracaoGraficosSecundario.IsPrimaryKey = True
            colvarPk_ConfiguracaoGraficosSecundario.IsForeignKey = False
            colvarPk_ConfiguracaoGraficosSecundario.IsReadOnly = False
            schema.Columns.Add(colvarPk_ConfiguracaoGraficosSecundario)

            ' The four data columns are all nullable Int32. Their order after the key fixes the
            ' indexes used by the typed column properties.
            Dim colvarInicio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarInicio.ColumnName = "Inicio"
            colvarInicio.DataType = DbType.Int32
            colvarInicio.MaxLength = 0
            colvarInicio.AutoIncrement = False
            colvarInicio.IsNullable = True
            colvarInicio.IsPrimaryKey = False
            colvarInicio.IsForeignKey = False
            colvarInicio.IsReadOnly = False
            schema.Columns.Add(colvarInicio)

            Dim colvarFim As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFim.ColumnName = "Fim"
            colvarFim.DataType = DbType.Int32
            colvarFim.MaxLength = 0
            colvarFim.AutoIncrement = False
            colvarFim.IsNullable = True
            colvarFim.IsPrimaryKey = False
            colvarFim.IsForeignKey = False
            colvarFim.IsReadOnly = False
            schema.Columns.Add(colvarFim)

            Dim colvarAplicacaoOrigem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAplicacaoOrigem.ColumnName = "AplicacaoOrigem"
            colvarAplicacaoOrigem.DataType = DbType.Int32
            colvarAplicacaoOrigem.MaxLength = 0
            colvarAplicacaoOrigem.AutoIncrement = False
            colvarAplicacaoOrigem.IsNullable = True
            colvarAplicacaoOrigem.IsPrimaryKey = False
            colvarAplicacaoOrigem.IsForeignKey = False
            colvarAplicacaoOrigem.IsReadOnly = False
            schema.Columns.Add(colvarAplicacaoOrigem)

            Dim colvarTipoSucesso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTipoSucesso.ColumnName = "TipoSucesso"
            colvarTipoSucesso.DataType = DbType.Int32
            colvarTipoSucesso.MaxLength = 0
            colvarTipoSucesso.AutoIncrement = False
            colvarTipoSucesso.IsNullable = True
            colvarTipoSucesso.IsPrimaryKey = False
            colvarTipoSucesso.IsForeignKey = False
            colvarTipoSucesso.IsReadOnly = False
            schema.Columns.Add(colvarTipoSucesso)


            ' Cached before registering, so Schema returns this table from now on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_ConfiguracaoGraficosSecundario", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a new Query over this table. Reading Schema builds it if it is not yet built.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#Region "Props"

    ''' <summary>
    ''' The key column is not nullable, so it is read directly as Integer.
    ''' </summary>
    <XmlAttribute("Pk_ConfiguracaoGraficosSecundario")> _
    Public Property Pk_ConfiguracaoGraficosSecundario() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ConfiguracaoGraficosSecundario)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ConfiguracaoGraficosSecundario, value)
        End Set
    End Property

    <XmlAttribute("Inicio")> _
    Public Property Inicio() As Integer
        Get
            Dim cvar = GetColumnValue(Of Nullable(Of Integer))(Columns.Inicio)
            ' Returning Nothing from an Integer property yields 0, so a null column reads as 0.
            ' Use InicioHasValue to tell null from a stored 0.
            If cvar Is Nothing Then Return Nothing
            Return cvar
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Inicio, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears the column to null. Setting True stores 0 only when the column is null
    ''' and leaves an existing value untouched: with Inicio 7, setting True keeps 7.
    ''' </summary>
    <XmlIgnore()> _
    Public Property InicioHasValue() As Boolean
        Get
            Dim cvar = GetColumnValue(Of Nullable(Of Integer))(Columns.Inicio)
            If cvar Is Nothing Then Return False
            Return True
        End Get
        Set(ByVal value As Boolean)
            Dim cvar = GetColumnValue(Of Nullable(Of Integer))(Columns.Inicio)
            If Not value Then
                SetColumnValue(Columns.Inicio, Nothing)
            ElseIf value And cvar Is Nothing Then
                SetColumnValue(Columns.Inicio, 0)
            End If
        End Set
    End Property


    ''' <summary>
    ''' A null Fim reads as 0, the same as Inicio; check FimHasValue to tell them apart.
    ''' </summary>
    <XmlAttribute("Fim")> _
    Public Property Fim() As Integer
        Get
            Dim cvar = GetColumnValue(Of Nullable(Of Integer))(Columns.Fim)
            If cvar Is Nothing Then Return Nothing
            Return cvar
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fim, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears Fim to null; True puts 0 only into a null column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property FimHasValue() As Boolean
        Get
            Dim cvar = GetColumnValue(Of Nullable(Of Integer))(Columns.Fim)
            If cvar Is Nothing Then Return False
            Return True
        End Get
        Set(ByVal value As Boolean)
            Dim cvar = GetColumnValue(Of Nullable(Of Integer))(Columns.Fim)
            If Not value Then
                SetColumnValue(Columns.Fim, Nothing)
            ElseIf value And cvar Is Nothing Then
                SetColumnValue(Columns.Fim, 0)
            End If
        End Set
    End Property


    ''' <summary>
    ''' A null AplicacaoOrigem reads as 0; check AplicacaoOrigemHasValue to tell them apart.
    ''' </summary>
    <XmlAttribute("AplicacaoOrigem")> _
    Public Property AplicacaoOrigem() As Integer
        Get
            Dim cvar = GetColumnValue(Of Nullable(Of Integer))(Columns.AplicacaoOrigem)
            If cvar Is Nothing Then Return Nothing
            Return cvar
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AplicacaoOrigem, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears AplicacaoOrigem to null; True puts 0 only into a null column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AplicacaoOrigemHasValue() As Boolean
        Get
            Dim cvar = GetColumnValue(Of Nullable(Of Integer))(Columns.AplicacaoOrigem)
            If cvar Is Nothing Then Return False
            Return True
        End Get
        Set(ByVal value As Boolean)
            Dim cvar = GetColumnValue(Of Nullable(Of Integer))(Columns.AplicacaoOrigem)
            If Not value Then
                SetColumnValue(Columns.AplicacaoOrigem, Nothing)
            ElseIf value And cvar Is Nothing Then
                SetColumnValue(Columns.AplicacaoOrigem, 0)
            End If
        End Set
    End Property


    ''' <summary>
    ''' A null TipoSucesso reads as 0; check TipoSucessoHasValue to tell them apart.
    ''' </summary>
    <XmlAttribute("TipoSucesso")> _
    Public Property TipoSucesso() As Integer
        Get
            Dim cvar = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoSucesso)
            If cvar Is Nothing Then Return Nothing
            Return cvar
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TipoSucesso, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears TipoSucesso to null; True puts 0 only into a null column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TipoSucessoHasValue() As Boolean
        Get
            Dim cvar = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoSucesso)
            If cvar Is Nothing Then Return False
            Return True
        End Get
        Set(ByVal value As Boolean)
            Dim cvar = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoSucesso)
            If Not value Then
                SetColumnValue(Columns.TipoSucesso, Nothing)
            ElseIf value And cvar Is Nothing Then
                SetColumnValue(Columns.TipoSucesso, 0)
            End If
        End Set
    End Property


#End Region

#Region "Methods"

#Region "Insert"

    ''' <summary>
    ''' Creates and saves a new row from four values. The arguments are plain Integers, so no column
    ''' can be stored as null this way.
    ''' </summary>
    Public Shared Overloads Sub Insert(ByVal varInicio As Integer, ByVal varFim As Integer, ByVal varAplicacaoOrigem As Integer, ByVal varTipoSucesso As Integer)
        Dim item As New ConfiguracaoGraficosSecundario()

        item.Inicio = varInicio

        item.Fim = varFim

        item.AplicacaoOrigem = varAplicacaoOrigem

        item.TipoSucesso = varTipoSucesso

        ' Saves under the web request user's name when a request is in progress, otherwise under
        ' the current thread principal's name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

#End Region

#Region "Update"

    ''' <summary>
    ''' Writes all four data columns of the row with the given key from the arguments without
    ''' loading it first, so every column is overwritten, and none can be set to null.
    ''' </summary>
    Public Shared Overloads Sub Update(ByVal varPk_ConfiguracaoGraficosSecundario As Integer, ByVal varInicio As Integer, ByVal varFim As Integer, ByVal varAplicacaoOrigem As Integer, ByVal varTipoSucesso As Integer)
        Dim item As New ConfiguracaoGraficosSecundario()

        item.Pk_ConfiguracaoGraficosSecundario = varPk_ConfiguracaoGraficosSecundario

        item.Inicio = varInicio

        item.Fim = varFim

        item.AplicacaoOrigem = varAplicacaoOrigem

        item.TipoSucesso = varTipoSucesso

        ' Marking the record as not new makes Save update the row with the given key instead of
        ' inserting a new one.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each typed column property returns a column by position. The indexes depend on the order
    ''' columns are added in GetTableSchema: key 0, Inicio 1, Fim 2, AplicacaoOrigem 3, TipoSucesso
    ''' 4.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ConfiguracaoGraficosSecundarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property InicioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property FimColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property AplicacaoOrigemColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property TipoSucessoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Column names used by the property accessors. The key's name differs in case from its
    ''' property, which Filter's case-insensitive lookup tolerates.
    ''' </summary>
    Public Structure Columns

        Dim x As Integer

        Public Shared Pk_ConfiguracaoGraficosSecundario As String = "PK_ConfiguracaoGraficosSecundario"

        Public Shared Inicio As String = "Inicio"

        Public Shared Fim As String = "Fim"

        Public Shared AplicacaoOrigem As String = "AplicacaoOrigem"

        Public Shared TipoSucesso As String = "TipoSucesso"

    End Structure

#End Region
End Class
End Namespace
