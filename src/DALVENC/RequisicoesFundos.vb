' Maps the dbo.RequisicaoFundos table of the SubSonicProviderVencimentosP provider to an
' ActiveRecord class, paired with a list class that can filter loaded records in memory. The table
' schema is built when IsSchemaInitialized is false, on a constructor call or a read of Schema,
' then stored in BaseSchema and registered with the provider; CreateQuery and the typed column
' properties depend on it. Each nullable numeric or date column is exposed as a plain value with a
' fallback when null, plus a HasValue companion that reports or clears the null. The shared Insert
' and Update helpers fill a fresh record and save it under the current web or thread user name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
'''<summary>
''' Strongly-typed collection for the RequisicaoFundo class.
'''</summary>
<Serializable()> _
Public Class RequisicaoFundoCollection
    Inherits ActiveList(Of RequisicaoFundo, RequisicaoFundoCollection)
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Narrows the loaded records in place against this list's where clauses and returns the same
    ''' instance, so it can be chained after loading.
    ''' </summary>
    Public Function Filter() As RequisicaoFundoCollection
        ' Runs from the last index down, so removing item i never shifts the unvisited items 0 to
        ' i-1.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As RequisicaoFundo = Me(i)
            For Each w As Where In Me.wheres
                ' Despite its name, isMatch turns True when the property differs from the where's
                ' value, and only Equals wheres can set it; a where with any other comparison
                ' never removes anything.
                Dim isMatch As Boolean = False
                ' The where's column name is looked up as a property name, so it must match a
                ' property such as "Adse"; the database column "ADSE" works too, since the
                ' lookup ignores case.
                Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim propVal As Object = pi.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares boxed values, so the parameter must have the
                            ' property's type: an Integer 5 matches Ano 5, a Long 5 does not.
                            ' Example: wheres Ano = 5 and Mes = 3 keep an item with Ano 5 and Mes
                            ' 3 and drop one with Mes 4.
                            If Not Object.Equals(propVal, w.ParameterValue) Then
                                isMatch = True
                            End If
                    End Select
                End If
                If isMatch Then
                    ' Once the item is removed, Exit For skips its remaining wheres.
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
'''<summary>
''' This is an ActiveRecord class which wraps the RequisicaoFundos table.
'''</summary>
<Serializable()> _
Public Class RequisicaoFundo
    Inherits ActiveRecord(Of RequisicaoFundo)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an empty record: the schema is ensured first, SetDefaults fills column defaults, and
    ''' MarkNew flags it as new, the same state that Update clears through IsNew.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With useDatabaseDefaults True, ForceDefaults is used; with False no defaults are applied,
    ''' unlike the parameterless constructor, which always runs SetDefaults.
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
    ''' Loads an existing row by primary key, for example New RequisicaoFundo(5) for ID 5; MarkNew
    ''' is not called here, so the new-or-existing state is left to LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by a single column, where columnName is a database column name such as
    ''' Columns.NumeroReq.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first so the schema is registered before defaults or loading
    ''' use it.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on first access while BaseSchema is still Nothing, so shared members such
    ''' as CreateQuery and the typed columns work before any instance exists.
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
        ' The Add order below fixes each column's index: ID 0, Ano 1, Mes 2, NumeroReq 3, ADSE 4,
        ' IRS 5, DataAlteracao 6, Posto 7, Utilizador 8; the typed column properties read these
        ' positions, so reordering or inserting a column here must be matched there.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As New TableSchema.Table("RequisicaoFundos", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns
            Dim colvarId As New TableSchema.TableColumn(tblSchema)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            ' ID is an auto-incrementing primary key, so Insert leaves Id unset and the database
            ' supplies it.
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False
            tblSchema.Columns.Add(colvarId)

            Dim colvarAno As New TableSchema.TableColumn(tblSchema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            ' Every column except ID allows null, which is why each numeric and date property
            ' below has a HasValue companion.
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            tblSchema.Columns.Add(colvarAno)

            Dim colvarMes As New TableSchema.TableColumn(tblSchema)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            tblSchema.Columns.Add(colvarMes)

            Dim colvarNumeroReq As New TableSchema.TableColumn(tblSchema)
            colvarNumeroReq.ColumnName = "NumeroReq"
            colvarNumeroReq.DataType = DbType.Int32
            colvarNumeroReq.MaxLength = 0
            colvarNumeroReq.AutoIncrement = False
            colvarNumeroReq.IsNullable = True
            colvarNumeroReq.IsPrimaryKey = False
            colvarNumeroReq.IsForeignKey = False
            colvarNumeroReq.IsReadOnly = False
            tblSchema.Columns.Add(colvarNumeroReq)

            Dim colvarAdse As New TableSchema.TableColumn(tblSchema)
            colvarAdse.ColumnName = "ADSE"
            colvarAdse.DataType = DbType.Double
            colvarAdse.MaxLength = 0
            colvarAdse.AutoIncrement = False
            colvarAdse.IsNullable = True
            colvarAdse.IsPrimaryKey = False
            colvarAdse.IsForeignKey = False
            colvarAdse.IsReadOnly = False
            tblSchema.Columns.Add(colvarAdse)

            Dim colvarIrs As New TableSchema.TableColumn(tblSchema)
            colvarIrs.ColumnName = "IRS"
            colvarIrs.DataType = DbType.Double
            colvarIrs.MaxLength = 0
            colvarIrs.AutoIncrement = False
            colvarIrs.IsNullable = True
            colvarIrs.IsPrimaryKey = False
            colvarIrs.IsForeignKey = False
            colvarIrs.IsReadOnly = False
            tblSchema.Columns.Add(colvarIrs)

            Dim colvarDataAlteracao As New TableSchema.TableColumn(tblSchema)
            colvarDataAlteracao.ColumnName = "DataAlteracao"
            colvarDataAlteracao.DataType = DbType.DateTime
            colvarDataAlteracao.MaxLength = 0
            colvarDataAlteracao.AutoIncrement = False
            colvarDataAlteracao.IsNullable = True
            colvarDataAlteracao.IsPrimaryKey = False
            colvarDataAlteracao.IsForeignKey = False
            colvarDataAlteracao.IsReadOnly = False
            tblSchema.Columns.Add(colvarDataAlteracao)

            Dim colvarPosto As New TableSchema.TableColumn(tblSchema)
            colvarPosto.ColumnName = "Posto"
            ' Posto and Utilizador are non-Unicode strings of up to 255 characters.
            colvarPosto.DataType = DbType.AnsiString
            colvarPosto.MaxLength = 255
            colvarPosto.AutoIncrement = False
            colvarPosto.IsNullable = True
            colvarPosto.IsPrimaryKey = False
            colvarPosto.IsForeignKey = False
            colvarPosto.IsReadOnly = False
            tblSchema.Columns.Add(colvarPosto)

            Dim colvarUtilizador As New TableSchema.TableColumn(tblSchema)
            colvarUtilizador.ColumnName = "Utilizador"
            colvarUtilizador.DataType = DbType.AnsiString
            colvarUtilizador.MaxLength = 255
            colvarUtilizador.AutoIncrement = False
            colvarUtilizador.IsNullable = True
            colvarUtilizador.IsPrimaryKey = False
            colvarUtilizador.IsForeignKey = False
            colvarUtilizador.IsReadOnly = False
            tblSchema.Columns.Add(colvarUtilizador)

            ' Schema returns BaseSchema, so assigning it here ends the lazy build in Schema's
            ' getter.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("RequisicaoFundos", tblSchema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a query over this table bound to Schema, which builds the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Properties"

    ''' <summary>
    ''' Id is the only numeric column read without a null check, since the schema marks it not
    ''' nullable.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            ' A null Ano reads as 0, so 0 alone cannot tell null from a stored zero; AnoHasValue
            ' makes that distinction.
            Dim o As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
            If Not o.HasValue Then
                Return 0
            Else
                Return o.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property AnoHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Setting False stores a database null; setting True writes 0 only when the column is
            ' null, so an existing value is kept. Example: with Ano 5, True leaves 5, while False
            ' makes Ano read 0 and AnoHasValue False.
            Dim o As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
            If value = False Then
                SetColumnValue(Columns.Ano, Nothing)
            ElseIf value And Not o.HasValue Then
                SetColumnValue(Columns.Ano, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Mes follows the same pattern as Ano: null reads as 0, and MesHasValue reports or clears the
    ''' null.
    ''' </summary>
    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            Dim o As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
            If Not o.HasValue Then
                Return 0
            Else
                Return o.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim o As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
            If value = False Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf value And Not o.HasValue Then
                SetColumnValue(Columns.Mes, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' NumeroReq uses the same null-to-0 mapping, with NumeroReqHasValue as its null flag.
    ''' </summary>
    <XmlAttribute("NumeroReq")> _
    Public Property NumeroReq() As Integer
        Get
            Dim o As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroReq)
            If Not o.HasValue Then
                Return 0
            Else
                Return o.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroReq, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property NumeroReqHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroReq).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim o As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroReq)
            If value = False Then
                SetColumnValue(Columns.NumeroReq, Nothing)
            ElseIf value And Not o.HasValue Then
                SetColumnValue(Columns.NumeroReq, 0)
            End If
        End Set
    End Property
    <XmlAttribute("Adse")> _
    Public Property Adse() As Double
        Get
            ' A null ADSE reads as 0.0; AdseHasValue tells it apart from a stored zero.
            Dim o As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Adse)
            If Not o.HasValue Then
                Return 0.0
            Else
                Return o.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Adse, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property AdseHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Adse).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim o As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Adse)
            If value = False Then
                SetColumnValue(Columns.Adse, Nothing)
            ElseIf value And Not o.HasValue Then
                SetColumnValue(Columns.Adse, 0)
            End If
        End Set
    End Property
    <XmlAttribute("Irs")> _
    Public Property Irs() As Double
        Get
            ' IRS maps null to 0.0 in the same way, with IrsHasValue as its flag.
            Dim o As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Irs)
            If Not o.HasValue Then
                Return 0.0
            Else
                Return o.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Irs, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property IrsHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Irs).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim o As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Irs)
            If value = False Then
                SetColumnValue(Columns.Irs, Nothing)
            ElseIf value And Not o.HasValue Then
                SetColumnValue(Columns.Irs, 0)
            End If
        End Set
    End Property
    <XmlAttribute("DataAlteracao")> _
    Public Property DataAlteracao() As Date
        Get
            ' A null DataAlteracao reads as a fixed default date rather than Date's minimum value;
            ' DataAlteracaoHasValue is the way to detect the null.
            Dim o As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.DataAlteracao)
            If Not o.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return o.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DataAlteracao, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DataAlteracaoHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Date))(Columns.DataAlteracao).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim o As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.DataAlteracao)
            ' Setting True on a null column stores that same default date, so the getter's value
            ' and the stored value agree.
            If value = False Then
                SetColumnValue(Columns.DataAlteracao, Nothing)
            ElseIf value And Not o.HasValue Then
                SetColumnValue(Columns.DataAlteracao, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    ''' <summary>
    ''' Posto and Utilizador have no HasValue companion, and no substitute for null is applied to
    ''' the string here.
    ''' </summary>
    <XmlAttribute("Posto")> _
    Public Property Posto() As String
        Get
            Return GetColumnValue(Of String)(Columns.Posto)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Posto, value)
        End Set
    End Property
    <XmlAttribute("Utilizador")> _
    Public Property Utilizador() As String
        Get
            Return GetColumnValue(Of String)(Columns.Utilizador)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Utilizador, value)
        End Set
    End Property
#End Region


#Region "Typed Columns"

    ''' <summary>
    ''' Each typed column is fetched by position from Schema, relying on the Add order in
    ''' GetTableSchema; IdColumn is index 0 and UtilizadorColumn index 8.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroReqColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property AdseColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property IrsColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property DataAlteracaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property PostoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

#End Region
#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names that every property getter and setter uses as keys; ADSE and
    ''' IRS are uppercase to match the schema, not the property names.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Visual Basic requires a structure to declare at least one instance field or event.
        ''' </summary>
        Dim x As Integer
        Public Shared Id As String = "ID"
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        Public Shared NumeroReq As String = "NumeroReq"
        Public Shared Adse As String = "ADSE"
        Public Shared Irs As String = "IRS"
        Public Shared DataAlteracao As String = "DataAlteracao"
        Public Shared Posto As String = "Posto"
        Public Shared Utilizador As String = "Utilizador"
    End Structure
#End Region

#Region "Shared CRUD Methods"

    ''' <summary>
    ''' Inserts a new row: the parameterless constructor marks the record new, every column except
    ''' ID is set from the arguments, and ID comes from auto-increment.
    ''' </summary>
    Public Shared Sub Insert(ByVal varAno As Integer, ByVal varMes As Integer, ByVal varNumeroReq As Integer, ByVal varAdse As Double, ByVal varIrs As Double, ByVal varDataAlteracao As Date, ByVal varPosto As String, ByVal varUtilizador As String)
        Dim item As New RequisicaoFundo()

        item.Ano = varAno
        item.Mes = varMes
        item.NumeroReq = varNumeroReq
        item.Adse = varAdse
        item.Irs = varIrs
        item.DataAlteracao = varDataAlteracao
        item.Posto = varPosto
        item.Utilizador = varUtilizador

        ' Save receives the user name of the current web request when there is one, otherwise the
        ' name of the thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes every column of the row with ID varId without reading it first, so each argument
    ''' replaces the stored value and the numeric and date columns cannot be left null through this
    ''' method.
    ''' </summary>
    Public Shared Sub Update(ByVal varId As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varNumeroReq As Integer, ByVal varAdse As Double, ByVal varIrs As Double, ByVal varDataAlteracao As Date, ByVal varPosto As String, ByVal varUtilizador As String)
        Dim item As New RequisicaoFundo()

        item.Id = varId
        item.Ano = varAno
        item.Mes = varMes
        item.NumeroReq = varNumeroReq
        item.Adse = varAdse
        item.Irs = varIrs
        item.DataAlteracao = varDataAlteracao
        item.Posto = varPosto
        item.Utilizador = varUtilizador

        ' Clearing IsNew makes Save update the row keyed by varId instead of inserting a new one.
        item.IsNew = False

        ' The user name is chosen the same way as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region
End Class
End Namespace
