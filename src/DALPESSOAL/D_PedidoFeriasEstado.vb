' Maps the dbo table D_PedidoFeriasEstado onto SubSonic record and list types for the
' "SubSonicProviderInovarPessoal" provider. The record class builds its table schema on first use
' and registers it with that provider. Every typed property then reads or writes through
' GetColumnValue and SetColumnValue, using the name strings in Columns as keys. Nullable number,
' boolean and date columns get a property that returns a fallback value when the column is null,
' plus a HasValue companion that tells null apart. The collection class removes loaded rows in
' memory that fail its where clauses. The shared Insert and Update helpers fill a fresh record and
' save it under the current user's name.
Option Strict Off
Option Explicit On

Imports System
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web
Imports System.Threading

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the D_PedidoFeriasEstado class.
''' </summary>
<Serializable()> _
Partial Public Class D_PedidoFeriasEstadoCollection
    Inherits ActiveList(Of D_PedidoFeriasEstado, D_PedidoFeriasEstadoCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Keeps only the items that pass every where clause, working on the loaded list itself and
    ''' returning that same instance rather than a copy. The loop runs from the last index down to
    ''' 0, so removing an item never shifts the positions still to be visited. For example, with
    ''' three items, removing the one at index 2 leaves indexes 1 and 0 in place.
    ''' </summary>
    Public Function Filter() As D_PedidoFeriasEstadoCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As D_PedidoFeriasEstado = Me(i)

            ' The clauses act as an AND: the first clause that fails removes the item, and Exit
            ' For then skips the remaining clauses for it.
            For Each wh As Where In wheres
                Dim toRemove As Boolean = False
                ' The where's column name is looked up as a public property name of the item, so
                ' it must match a property name, ignoring case, for example "Ano".
                Dim pi As PropertyInfo = item.GetType().GetProperty(wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Only Equals comparisons are evaluated here. A where clause with any other
                    ' comparison leaves toRemove False, so it never removes an item.
                    Select Case wh.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares the boxed values, so both value and type must
                            ' match. A property value of Integer 5 against a parameter of Long 5
                            ' is not equal and removes the item. Nothing against Nothing counts as
                            ' equal and keeps it.
                            If Not Object.Equals(val, wh.ParameterValue) Then
                                toRemove = True
                            End If
                    End Select
                End If

                ' The item is removed by reference rather than by index i, so if the same instance
                ' appears twice in the list, Remove drops the first occurrence.
                If toRemove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class
''' <summary>
''' This is an ActiveRecord class which wraps the D_PedidoFeriasEstado table.
''' </summary>
<Serializable()> _
Partial Public Class D_PedidoFeriasEstado
    Inherits ActiveRecord(Of D_PedidoFeriasEstado)

#Region ""


    ''' <summary>
    ''' Builds an empty record. The schema is set up first, then the column defaults from
    ''' SetDefaults are applied, and MarkNew flags the record so a later Save inserts a row rather
    ''' than updating one.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        Me.InitSetDefaults()
        MarkNew()

    End Sub

    ''' <summary>
    ''' With True, ForceDefaults is called in place of InitSetDefaults. With False, neither
    ''' defaulting call runs, so the columns start unset before MarkNew.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()

    End Sub
    Private Sub InitSetDefaults()
        Me.SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by its primary key value. InitSetDefaults runs before LoadByKey, so
    ''' any column the load fills replaces the default value.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row whose named column equals the given value, after the same schema and defaults
    ''' steps as the key constructor.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        Me.InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared, and called by each constructor and by Schema. It only delegates to GetTableSchema,
    ''' which does nothing once the schema is initialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region

#Region ""
    ''' <summary>
    ''' Builds the schema lazily: the first read when BaseSchema is Nothing runs SetSQLProps, and
    ''' later reads return the stored table.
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
    ''' Builds the thirteen columns only when IsSchemaInitialized is False. The order in which they
    ''' are added fixes their positions: index 0 is PK_PedidoFeriasEstado and index 12 is DeletedBy.
    ''' The typed column properties below read by those positions, so inserting or reordering a
    ''' column here shifts every Columns(n) lookup.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then

            Dim tblSchema As TableSchema.Table = New TableSchema.Table("D_PedidoFeriasEstado", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"

            '---------------------------
            Dim colvarPk_PedidoFeriasEstado As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarPk_PedidoFeriasEstado.ColumnName = "PK_PedidoFeriasEstado"
            colvarPk_PedidoFeriasEstado.DataType = DbType.Int32
            colvarPk_PedidoFeriasEstado.MaxLength = 0
            ' The key is an identity column, so Insert never sets it and the database assigns the
            ' value.
            colvarPk_PedidoFeriasEstado.AutoIncrement = True
            colvarPk_PedidoFeriasEstado.IsNullable = False
            colvarPk_PedidoFeriasEstado.IsPrimaryKey = True
            colvarPk_PedidoFeriasEstado.IsForeignKey = False
            colvarPk_PedidoFeriasEstado.IsReadOnly = False
            tblSchema.Columns.Add(colvarPk_PedidoFeriasEstado)

            '---------------------------
            Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            ' Every column except the key is nullable, which is why the typed properties below
            ' pair most non-string values with a HasValue property.
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            tblSchema.Columns.Add(colvarAno)

            '---------------------------
            Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFk_Pessoal.ColumnName = "FK_Pessoal"
            colvarFk_Pessoal.DataType = DbType.Int32
            colvarFk_Pessoal.MaxLength = 0
            colvarFk_Pessoal.AutoIncrement = False
            colvarFk_Pessoal.IsNullable = True
            colvarFk_Pessoal.IsPrimaryKey = False
            colvarFk_Pessoal.IsForeignKey = False
            colvarFk_Pessoal.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_Pessoal)

            '---------------------------
            Dim colvarGrupoComunicacaoPedidos As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarGrupoComunicacaoPedidos.ColumnName = "GrupoComunicacaoPedidos"
            colvarGrupoComunicacaoPedidos.DataType = DbType.Int32
            colvarGrupoComunicacaoPedidos.MaxLength = 0
            colvarGrupoComunicacaoPedidos.AutoIncrement = False
            colvarGrupoComunicacaoPedidos.IsNullable = True
            colvarGrupoComunicacaoPedidos.IsPrimaryKey = False
            colvarGrupoComunicacaoPedidos.IsForeignKey = False
            colvarGrupoComunicacaoPedidos.IsReadOnly = False
            tblSchema.Columns.Add(colvarGrupoComunicacaoPedidos)

            '---------------------------
            Dim colvarPedidoAceite As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarPedidoAceite.ColumnName = "PedidoAceite"
            colvarPedidoAceite.DataType = DbType.Boolean
            colvarPedidoAceite.MaxLength = 0
            colvarPedidoAceite.AutoIncrement = False
            colvarPedidoAceite.IsNullable = True
            colvarPedidoAceite.IsPrimaryKey = False
            colvarPedidoAceite.IsForeignKey = False
            colvarPedidoAceite.IsReadOnly = False
            tblSchema.Columns.Add(colvarPedidoAceite)

            '---------------------------
            Dim colvarMotivoPedidoNaoAceite As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarMotivoPedidoNaoAceite.ColumnName = "MotivoPedidoNaoAceite"
            colvarMotivoPedidoNaoAceite.DataType = DbType.AnsiString
            ' MaxLength is set only on the AnsiString columns: 2000 here, 1000 for ListaDias and
            ' 250 for each of the three user-name columns. The numeric and date columns use 0.
            colvarMotivoPedidoNaoAceite.MaxLength = 2000
            colvarMotivoPedidoNaoAceite.AutoIncrement = False
            colvarMotivoPedidoNaoAceite.IsNullable = True
            colvarMotivoPedidoNaoAceite.IsPrimaryKey = False
            colvarMotivoPedidoNaoAceite.IsForeignKey = False
            colvarMotivoPedidoNaoAceite.IsReadOnly = False
            tblSchema.Columns.Add(colvarMotivoPedidoNaoAceite)


            '---------------------------
            Dim colvarListaDias As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarListaDias.ColumnName = "ListaDias"
            colvarListaDias.DataType = DbType.AnsiString
            colvarListaDias.MaxLength = 1000
            colvarListaDias.AutoIncrement = False
            colvarListaDias.IsNullable = True
            colvarListaDias.IsPrimaryKey = False
            colvarListaDias.IsForeignKey = False
            colvarListaDias.IsReadOnly = False
            tblSchema.Columns.Add(colvarListaDias)

            '---------------------------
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

            '---------------------------
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedBy)

            '---------------------------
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

            '---------------------------
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedBy)

            '---------------------------
            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarDeletedOn)

            '---------------------------
            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarDeletedBy)


            ' BaseSchema is stored before the provider registration, and the table is registered
            ' under the same provider name used when it was created above.
            BaseSchema = tblSchema
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("D_PedidoFeriasEstado", tblSchema)
        End If
    End Sub


#End Region

#Region "Query Accessor"
    Public Shared Function CreateQuery() As Query
        ' Returns a query bound to Schema, so calling it also triggers the schema build if it has
        ' not happened yet.
        Return New Query(D_PedidoFeriasEstado.Schema)
    End Function
#End Region

#Region ""
    <XmlAttribute("Pk_PedidoFeriasEstado")> _
    Public Property Pk_PedidoFeriasEstado() As Integer
        Get
            ' Read as a plain Integer because the key column is not nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_PedidoFeriasEstado)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Pk_PedidoFeriasEstado, Value)
        End Set
    End Property

    <XmlAttribute("Ano")>
    Public Property Ano As Integer
        Get
            ' A null Ano reads as 0, so a returned 0 cannot tell null from a stored 0. AnoHasValue
            ' makes that distinction.
            Return If(GetColumnValue(Of Integer?)(Columns.Ano), 0)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property AnoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Ano) Is Nothing Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes Nothing, making the column null. Setting True writes 0 only
            ' when the column is currently null, so a stored value such as 5 is kept unchanged.
            Dim x As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
            If Not value Then
                SetColumnValue(Columns.Ano, Nothing)
            ElseIf value And x Is Nothing Then
                SetColumnValue(Columns.Ano, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Integer
        Get
            ' Same pattern as Ano: a null FK_Pessoal reads as 0, and Fk_PessoalHasValue is the
            ' only way to see the null.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Pessoal), 0)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Fk_Pessoal, Value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_PessoalHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) Is Nothing Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as AnoHasValue: False clears the column to null, and True fills it with 0
            ' only if it is null.
            Dim x As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            If Not value Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf value And x Is Nothing Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End Set
    End Property

    <XmlAttribute("GrupoComunicacaoPedidos")>
    Public Property GrupoComunicacaoPedidos As Integer
        Get
            ' A null GrupoComunicacaoPedidos reads as 0.
            Return If(GetColumnValue(Of Integer?)(Columns.GrupoComunicacaoPedidos), 0)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.GrupoComunicacaoPedidos, value)
        End Set
    End Property
    <XmlIgnore()>
    Public Property GrupoComunicacaoPedidosHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.GrupoComunicacaoPedidos) Is Nothing Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column to null. True writes 0 only if no value is present.
            Dim x As Integer? = GetColumnValue(Of Integer?)(Columns.GrupoComunicacaoPedidos)
            If Not value Then
                SetColumnValue(Columns.GrupoComunicacaoPedidos, Nothing)
            ElseIf value And x Is Nothing Then
                SetColumnValue(Columns.GrupoComunicacaoPedidos, 0)
            End If
        End Set
    End Property

    <XmlAttribute("PedidoAceite")>
    Public Property PedidoAceite As Boolean
        Get
            ' A null PedidoAceite reads as False, the same as a stored False. Use
            ' PedidoAceiteHasValue to tell the two apart.
            Return If(GetColumnValue(Of Boolean?)(Columns.PedidoAceite), False)
        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.PedidoAceite, value)
        End Set
    End Property
    <XmlIgnore()>
    Public Property PedidoAceiteHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.PedidoAceite) Is Nothing Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a null column stores False, so the getter's result stays False while
            ' the column becomes non-null.
            Dim x As Boolean? = GetColumnValue(Of Boolean?)(Columns.PedidoAceite)
            If Not value Then
                SetColumnValue(Columns.PedidoAceite, Nothing)
            ElseIf value And x Is Nothing Then
                SetColumnValue(Columns.PedidoAceite, False)
            End If
        End Set
    End Property

    <XmlAttribute("MotivoPedidoNaoAceite")>
    Public Property MotivoPedidoNaoAceite As String
        Get
            ' The string columns have no fallback: whatever GetColumnValue yields for a null
            ' column is passed straight through.
            Return GetColumnValue(Of String)(Columns.MotivoPedidoNaoAceite)
        End Get
        Set(value As String)
            SetColumnValue(Columns.MotivoPedidoNaoAceite, value)
        End Set
    End Property

    <XmlAttribute("ListaDias")>
    Public Property ListaDias As String
        Get
            Return GetColumnValue(Of String)(Columns.ListaDias)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ListaDias, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            ' A null CreatedOn reads as the fixed fallback date built here. Setting that same date
            ' back stores it as a real value, not as null.
            Return If(GetColumnValue(Of Date?)(Columns.CreatedOn), New Date(1900, 1, 1))
        End Get
        Set(ByVal Value As Date)
            SetColumnValue(Columns.CreatedOn, Value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a null column writes the same fallback date the getter returns, so
            ' the value read does not change but the column is no longer null.
            Dim x As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And x Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.CreatedBy, Value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            ' A null ModifiedOn reads as the same fallback date as CreatedOn.
            Return If(GetColumnValue(Of Date?)(Columns.ModifiedOn), New Date(1900, 1, 1))
        End Get
        Set(ByVal Value As Date)
            SetColumnValue(Columns.ModifiedOn, Value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column to null. True stores the fallback date only if the column is
            ' null.
            Dim x As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And x Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.ModifiedBy, Value)
        End Set
    End Property

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As Date
        Get
            ' A null DeletedOn reads as the fallback date, so checking this property alone cannot
            ' tell whether a deletion date was ever stored. Use DeletedOnHasValue for that.
            Return If(GetColumnValue(Of Date?)(Columns.DeletedOn), New Date(1900, 1, 1))
        End Get
        Set(ByVal Value As Date)
            SetColumnValue(Columns.DeletedOn, Value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.DeletedOn) Is Nothing Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column to null. True stores the fallback date only when the column
            ' is empty.
            Dim x As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And x Is Nothing Then
                SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.DeletedBy, Value)
        End Set
    End Property

#End Region


#Region ""
    ''' <summary>
    ''' Creates a row from scratch with the default constructor, so the record is marked new and
    ''' Save inserts it. Every non-key column is assigned, so the nullable number, boolean and date
    ''' columns are always saved as non-null values. For example, a varAno of 0 stores 0 rather than
    ''' null. The key is left for the database to assign.
    ''' </summary>
    Public Shared Sub Insert(ByVal varAno As Integer, varFk_Pessoal As Integer, varGrupoComunicacaoPedidos As Integer, varPedidoAceite As Boolean, varMotivoPedidoNaoAceite As String, varListaDias As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
        Dim item As New D_PedidoFeriasEstado()

        item.Ano = varAno
        item.Fk_Pessoal = varFk_Pessoal
        item.GrupoComunicacaoPedidos = varGrupoComunicacaoPedidos
        item.PedidoAceite = varPedidoAceite
        item.MotivoPedidoNaoAceite = varMotivoPedidoNaoAceite
        item.ListaDias = varListaDias
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' The user name passed to Save comes from the web request's user when an HttpContext
        ' exists, and from the thread's principal otherwise, such as in a background job.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    ''' <summary>
    ''' Update an existing record.  
    ''' </summary> 
    Public Shared Sub Update(ByVal varPk_PedidoFeriasEstado As Integer, varAno As Integer, varFk_Pessoal As Integer, varGrupoComunicacaoPedidos As Integer, varPedidoAceite As Boolean, varMotivoPedidoNaoAceite As String, varListaDias As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
        ' Writes over an existing row without loading it first. The record is built fresh, every
        ' column including the key is assigned, and IsNew is cleared so Save updates the row with
        ' that key instead of inserting one. Because every column is set, values the caller does
        ' not mean to change must still be passed in.
        Dim item As New D_PedidoFeriasEstado()

        item.Pk_PedidoFeriasEstado = varPk_PedidoFeriasEstado
        item.Ano = varAno
        item.Fk_Pessoal = varFk_Pessoal
        item.GrupoComunicacaoPedidos = varGrupoComunicacaoPedidos
        item.PedidoAceite = varPedidoAceite
        item.MotivoPedidoNaoAceite = varMotivoPedidoNaoAceite
        item.ListaDias = varListaDias
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' This must follow the assignments. The default constructor marked the record new, and
        ' leaving it that way would make Save insert a second row.
        item.IsNew = False

        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"
    Public Shared ReadOnly Property Pk_PedidoFeriasEstadoColumn() As TableSchema.TableColumn
        Get
            ' Each typed column is fetched by its position in the list built in GetTableSchema, so
            ' these indexes must stay in step with the order of the Add calls there.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property GrupoComunicacaoPedidosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property PedidoAceiteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property MotivoPedidoNaoAceiteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ListaDiasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column name strings used as keys by every GetColumnValue and SetColumnValue call
    ''' in this class. Each value must match a ColumnName set in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        ''' <summary>
        ''' The field names use Pk_ and Fk_, while the stored values keep the schema's PK_ and FK_
        ''' casing, and it is the values that are used as keys.
        ''' </summary>
        Public Shared Pk_PedidoFeriasEstado As String = "PK_PedidoFeriasEstado"
        Public Shared Ano As String = "Ano"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared GrupoComunicacaoPedidos As String = "GrupoComunicacaoPedidos"
        Public Shared PedidoAceite As String = "PedidoAceite"
        Public Shared MotivoPedidoNaoAceite As String = "MotivoPedidoNaoAceite"
        Public Shared ListaDias As String = "ListaDias"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
    End Structure
#End Region

End Class
End Namespace
