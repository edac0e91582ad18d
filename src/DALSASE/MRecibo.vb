' Maps rows of the dbo.M_Recibo table to Recibo objects and to lists of them, through the
' SubSonicProviderGallerex provider. GetTableSchema builds the table layout in code once and
' caches it in BaseSchema. Every constructor, and the Schema property, calls SetSQLProps first, so
' the typed column accessors, CreateQuery and the load-by-key calls always find the schema ready.
' Each property reads and writes its column through the names in the Columns structure, and each
' nullable value column is shown as a plain value paired with a HasValue flag. ReciboCollection
' filters the items it has already loaded in memory, while the shared Insert and Update helpers
' fill a new Recibo from their arguments and save it under the current user's name.
Imports System
Imports SubSonic
Imports SubSonic.DataService
Imports System.Collections.Generic
Imports System.Data
Imports System.Xml.Serialization
Imports System.Web
Imports System.Threading

Namespace LorroTix.DALSASE

    ''' <summary>
    '''Strongly-typed collection for the Recibo class.
    ''' </summary>
    <Serializable()> _
    Public Class ReciboCollection
        Inherits ActiveList(Of Recibo, ReciboCollection)
        ''' <summary>
        ''' Applies the collection's stored where conditions to the items already in memory and
        ''' removes those that fail. It returns this same instance, not a copy. Only Equals
        ''' comparisons are tested, so a where with any other comparison never removes an item.
        ''' Example: with the single where FK_Escola = 3 and loaded Fk_Escola values 3, 7 and 3, the
        ''' 7 is removed and two items remain.
        ''' </summary>
        Public Function Filter() As ReciboCollection
            ' Walks from the last index down to 0. Removing item i then only shifts items that
            ' were already visited, so no element is skipped or read twice.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Recibo = Me(i)
                ' Each item is tested against the wheres in order. The first where it fails
                ' removes it and ends this inner loop.
                For Each w As Where In Me.wheres
                    Dim bRemove As Boolean = False
                    ' Looks up the public instance property named by the where's column, ignoring
                    ' case. So the column name "PK_Recibo" matches the property Pk_Recibo, and
                    ' "FK_Escola" matches Fk_Escola.
                    Dim pInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pInfo.CanRead Then
                        ' Reads through the typed property, so a null Integer column compares as 0
                        ' and a null date column compares as 1 January 1900.
                        Dim val As Object = pInfo.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares the boxed values by type as well as by
                                ' value. Example: a property holding Integer 5 tested against a
                                ' Long 5 parameter is not equal, so the item is removed.
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    bRemove = True
                                End If
                        End Select
                    End If
                    If bRemove Then
                        Me.Remove(item)
                        ' The item is already gone from the list, so the remaining wheres are not
                        ' checked for it.
                        Exit For
                    End If
                Next
            Next
            ' Returns the list it filtered, so any caller holding the original reference also sees
            ' the removals.
            Return Me
        End Function

    End Class

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the M_Recibo table.
    ''' </summary>
    <Serializable()> _
    Public Class Recibo
        Inherits ActiveRecord(Of Recibo)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record in three steps: the schema first, then the column defaults,
        ''' then the new-record mark. The mark is what makes a later Save insert a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Creates an unsaved record that takes the database defaults through ForceDefaults when
        ''' useDatabaseDefaults is True. When it is False, no defaults are applied at all, unlike
        ''' the parameterless constructor.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Wraps SetDefaults. It is called by the parameterless constructor and by both loading
        ''' constructors, but not by the Boolean one.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key PK_Recibo equals keyID. The schema must be set up first
        ''' so that LoadByKey has table and key metadata to build its query from.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the record whose column columnName equals columnValue. Like the key constructor,
        ''' it sets up the schema and applies defaults before loading.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Ensures the table schema exists. Every constructor calls it first, and Schema calls it
        ''' while BaseSchema is still Nothing.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Returns the cached table schema and builds it on first access. Because of this, shared
        ''' members such as CreateQuery and the typed column accessors work before any Recibo has
        ''' been created.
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
        ''' Builds the M_Recibo column list only when IsSchemaInitialized is False. It then stores
        ''' the list in BaseSchema and registers it with the provider under "M_Recibo". Columns are
        ''' added in a fixed order, and the typed column accessors below read them by that position.
        ''' Inserting, removing or reordering a column here therefore shifts every later index.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tblSchema As New TableSchema.Table("M_Recibo", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                tblSchema.Columns = New TableSchema.TableColumnCollection()
                tblSchema.SchemaName = "dbo"
                'columns

                Dim colvarPkRecibo As New TableSchema.TableColumn(tblSchema)
                ' Index 0 is the identity primary key. AutoIncrement marks it as assigned by the
                ' database, so Insert never sets Pk_Recibo.
                colvarPkRecibo.ColumnName = "PK_Recibo"
                colvarPkRecibo.DataType = DbType.Int32
                ' MaxLength is 0 for every Int32, DateTime and Double column here. Only the
                ' AnsiString columns carry a length.
                colvarPkRecibo.MaxLength = 0
                colvarPkRecibo.AutoIncrement = True
                colvarPkRecibo.IsNullable = False
                ' PK_Recibo is the only column marked as primary key and the only one that is not
                ' nullable.
                colvarPkRecibo.IsPrimaryKey = True
                colvarPkRecibo.IsForeignKey = False
                colvarPkRecibo.IsReadOnly = False
                tblSchema.Columns.Add(colvarPkRecibo)

                ' Index 1, nullable Int32. This schema does not flag it as a foreign key.
                Dim colvarFkEscola As New TableSchema.TableColumn(tblSchema)
                colvarFkEscola.ColumnName = "FK_Escola"
                colvarFkEscola.DataType = DbType.Int32
                colvarFkEscola.MaxLength = 0
                colvarFkEscola.AutoIncrement = False
                colvarFkEscola.IsNullable = True
                colvarFkEscola.IsPrimaryKey = False
                colvarFkEscola.IsForeignKey = False
                colvarFkEscola.IsReadOnly = False
                tblSchema.Columns.Add(colvarFkEscola)

                Dim colvarAnoEconomico As New TableSchema.TableColumn(tblSchema)
                colvarAnoEconomico.ColumnName = "AnoEconomico"
                colvarAnoEconomico.DataType = DbType.Int32
                colvarAnoEconomico.MaxLength = 0
                colvarAnoEconomico.AutoIncrement = False
                colvarAnoEconomico.IsNullable = True
                colvarAnoEconomico.IsPrimaryKey = False
                colvarAnoEconomico.IsForeignKey = False
                colvarAnoEconomico.IsReadOnly = False
                tblSchema.Columns.Add(colvarAnoEconomico)

                Dim colvarNumeroRecibo As New TableSchema.TableColumn(tblSchema)
                colvarNumeroRecibo.ColumnName = "NumeroRecibo"
                ' Index 3. AnsiString maps to non-Unicode text, here at most 50 characters.
                colvarNumeroRecibo.DataType = DbType.AnsiString
                colvarNumeroRecibo.MaxLength = 50
                colvarNumeroRecibo.AutoIncrement = False
                colvarNumeroRecibo.IsNullable = True
                colvarNumeroRecibo.IsPrimaryKey = False
                colvarNumeroRecibo.IsForeignKey = False
                colvarNumeroRecibo.IsReadOnly = False
                tblSchema.Columns.Add(colvarNumeroRecibo)

                ' Index 4, nullable DateTime. Its property reads a null as 1 January 1900.
                Dim colvarDataRecibo As New TableSchema.TableColumn(tblSchema)
                colvarDataRecibo.ColumnName = "DataRecibo"
                colvarDataRecibo.DataType = DbType.DateTime
                colvarDataRecibo.MaxLength = 0
                colvarDataRecibo.AutoIncrement = False
                colvarDataRecibo.IsNullable = True
                colvarDataRecibo.IsPrimaryKey = False
                colvarDataRecibo.IsForeignKey = False
                colvarDataRecibo.IsReadOnly = False
                tblSchema.Columns.Add(colvarDataRecibo)

                Dim colvarFkFornecedor As New TableSchema.TableColumn(tblSchema)
                colvarFkFornecedor.ColumnName = "FK_Fornecedor"
                colvarFkFornecedor.DataType = DbType.Int32
                colvarFkFornecedor.MaxLength = 0
                colvarFkFornecedor.AutoIncrement = False
                colvarFkFornecedor.IsNullable = True
                colvarFkFornecedor.IsPrimaryKey = False
                colvarFkFornecedor.IsForeignKey = False
                colvarFkFornecedor.IsReadOnly = False
                tblSchema.Columns.Add(colvarFkFornecedor)

                Dim colvarNIFEntidade As New TableSchema.TableColumn(tblSchema)
                colvarNIFEntidade.ColumnName = "NIFEntidade"
                colvarNIFEntidade.DataType = DbType.AnsiString
                colvarNIFEntidade.MaxLength = 50
                colvarNIFEntidade.AutoIncrement = False
                colvarNIFEntidade.IsNullable = True
                colvarNIFEntidade.IsPrimaryKey = False
                colvarNIFEntidade.IsForeignKey = False
                colvarNIFEntidade.IsReadOnly = False
                tblSchema.Columns.Add(colvarNIFEntidade)

                Dim colvarNomeEntidade As New TableSchema.TableColumn(tblSchema)
                colvarNomeEntidade.ColumnName = "NomeEntidade"
                colvarNomeEntidade.DataType = DbType.AnsiString
                ' NomeEntidade and Descricao (indexes 7 and 8) allow 255 characters, the widest
                ' text columns in the table.
                colvarNomeEntidade.MaxLength = 255
                colvarNomeEntidade.AutoIncrement = False
                colvarNomeEntidade.IsNullable = True
                colvarNomeEntidade.IsPrimaryKey = False
                colvarNomeEntidade.IsForeignKey = False
                colvarNomeEntidade.IsReadOnly = False
                tblSchema.Columns.Add(colvarNomeEntidade)

                Dim colvarDescricao As New TableSchema.TableColumn(tblSchema)
                colvarDescricao.ColumnName = "Descricao"
                colvarDescricao.DataType = DbType.AnsiString
                colvarDescricao.MaxLength = 255
                colvarDescricao.AutoIncrement = False
                colvarDescricao.IsNullable = True
                colvarDescricao.IsPrimaryKey = False
                colvarDescricao.IsForeignKey = False
                colvarDescricao.IsReadOnly = False
                tblSchema.Columns.Add(colvarDescricao)

                Dim colvarValorRecibo As New TableSchema.TableColumn(tblSchema)
                colvarValorRecibo.ColumnName = "ValorRecibo"
                ' Index 9. ValorRecibo is stored as Double, so the amount is held in binary
                ' floating point rather than as an exact decimal.
                colvarValorRecibo.DataType = DbType.Double
                colvarValorRecibo.MaxLength = 0
                colvarValorRecibo.AutoIncrement = False
                colvarValorRecibo.IsNullable = True
                colvarValorRecibo.IsPrimaryKey = False
                colvarValorRecibo.IsForeignKey = False
                colvarValorRecibo.IsReadOnly = False
                tblSchema.Columns.Add(colvarValorRecibo)

                Dim colvarFormaPagamento As New TableSchema.TableColumn(tblSchema)
                colvarFormaPagamento.ColumnName = "FormaPagamento"
                colvarFormaPagamento.DataType = DbType.AnsiString
                colvarFormaPagamento.MaxLength = 50
                colvarFormaPagamento.AutoIncrement = False
                colvarFormaPagamento.IsNullable = True
                colvarFormaPagamento.IsPrimaryKey = False
                colvarFormaPagamento.IsForeignKey = False
                colvarFormaPagamento.IsReadOnly = False
                tblSchema.Columns.Add(colvarFormaPagamento)

                Dim colvarNumeroCheque As New TableSchema.TableColumn(tblSchema)
                colvarNumeroCheque.ColumnName = "NumeroCheque"
                colvarNumeroCheque.DataType = DbType.AnsiString
                colvarNumeroCheque.MaxLength = 50
                colvarNumeroCheque.AutoIncrement = False
                colvarNumeroCheque.IsNullable = True
                colvarNumeroCheque.IsPrimaryKey = False
                colvarNumeroCheque.IsForeignKey = False
                colvarNumeroCheque.IsReadOnly = False
                tblSchema.Columns.Add(colvarNumeroCheque)

                Dim colvarNomeBanco As New TableSchema.TableColumn(tblSchema)
                colvarNomeBanco.ColumnName = "NomeBanco"
                colvarNomeBanco.DataType = DbType.AnsiString
                ' Index 12; NomeBanco allows 100 characters.
                colvarNomeBanco.MaxLength = 100
                colvarNomeBanco.AutoIncrement = False
                colvarNomeBanco.IsNullable = True
                colvarNomeBanco.IsPrimaryKey = False
                colvarNomeBanco.IsForeignKey = False
                colvarNomeBanco.IsReadOnly = False
                tblSchema.Columns.Add(colvarNomeBanco)

                Dim colvarCreatedOn As New TableSchema.TableColumn(tblSchema)
                ' Indexes 13 to 16 are CreatedOn, CreatedBy, ModifiedOn and ModifiedBy. All four
                ' are nullable.
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(tblSchema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(tblSchema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(tblSchema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarModifiedBy)

                ' Caches the finished schema. Schema returns this value, and the typed column
                ' accessors index into its Columns.
                BaseSchema = tblSchema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("M_Recibo", tblSchema)
            End If
        End Sub

#End Region
        ''' <summary>
        ''' Starts a query over M_Recibo through Schema, so it also works when no Recibo has been
        ''' constructed yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#Region "Properties"

        ''' <summary>
        ''' Primary key, read as a plain Integer. XmlAttribute serializes it under "Pk_Recibo", not
        ''' under the database name "PK_Recibo".
        ''' </summary>
        <XmlAttribute("Pk_Recibo")> _
        Public Property Pk_Recibo() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Recibo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Recibo, value)
            End Set
        End Property

        ''' <summary>
        ''' Nullable Integer column exposed as Integer: a null reads as 0, so use Fk_EscolaHasValue
        ''' to tell a null from a real 0. Setting any Integer stores that value and makes the column
        ''' non-null.
        ''' </summary>
        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola() As Integer
            Get
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property
        ''' <summary>
        ''' Excluded from XML. Reading reports whether the column is non-null. Setting False stores
        ''' Nothing, that is, a database null. Setting True writes 0 only when the column is null
        ''' and leaves an existing value alone. Example: on a null column, setting True makes
        ''' Fk_Escola read 0 with HasValue True; on a column holding 12, setting True keeps 12.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim obj As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
                If Not value Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                Else
                    If (value And (Not obj.HasValue)) Then
                        SetColumnValue(Columns.Fk_Escola, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same nullable pattern as Fk_Escola: a null reads as 0, and AnoEconomicoHasValue tells
        ''' the two cases apart.
        ''' </summary>
        <XmlAttribute("AnoEconomico")> _
        Public Property AnoEconomico() As Integer
            Get
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoEconomico)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoEconomico, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False clears AnoEconomico to null. Setting True writes 0 only when it is
        ''' currently null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoEconomicoHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoEconomico).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim obj As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoEconomico)
                If Not value Then
                    SetColumnValue(Columns.AnoEconomico, Nothing)
                Else
                    If (value And (Not obj.HasValue)) Then
                        SetColumnValue(Columns.AnoEconomico, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns have no HasValue partner. The getter returns whatever GetColumnValue
        ''' gives, with no replacement for null.
        ''' </summary>
        <XmlAttribute("NumeroRecibo")> _
        Public Property NumeroRecibo() As String
            Get
                Return GetColumnValue(Of String)(Columns.NumeroRecibo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NumeroRecibo, value)
            End Set
        End Property

        ''' <summary>
        ''' A null DataRecibo reads as 1 January 1900, not as DateTime.MinValue. Compare against
        ''' that date or check DataReciboHasValue.
        ''' </summary>
        <XmlAttribute("DataRecibo")> _
        Public Property DataRecibo() As DateTime
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataRecibo)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataRecibo, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting True on a null DataRecibo writes 1 January 1900, the same date the getter
        ''' already returns for null. The value read therefore does not change, but HasValue becomes
        ''' True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataReciboHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataRecibo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim obj As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataRecibo)
                If Not value Then
                    SetColumnValue(Columns.DataRecibo, Nothing)
                Else
                    If (value And (Not obj.HasValue)) Then
                        SetColumnValue(Columns.DataRecibo, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same nullable pattern: a null Fk_Fornecedor reads as 0, and Fk_FornecedorHasValue
        ''' separates that from a stored 0.
        ''' </summary>
        <XmlAttribute("Fk_Fornecedor")> _
        Public Property Fk_Fornecedor() As Integer
            Get
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Fornecedor)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Fornecedor, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False stores null. Setting True fills 0 only when the column is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_FornecedorHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Fornecedor).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim obj As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Fornecedor)
                If Not value Then
                    SetColumnValue(Columns.Fk_Fornecedor, Nothing)
                Else
                    If (value And (Not obj.HasValue)) Then
                        SetColumnValue(Columns.Fk_Fornecedor, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' The schema allows up to 50 ANSI characters. The property itself does not check the
        ''' length.
        ''' </summary>
        <XmlAttribute("NIFEntidade")> _
        Public Property NIFEntidade() As String
            Get
                Return GetColumnValue(Of String)(Columns.NIFEntidade)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NIFEntidade, value)
            End Set
        End Property

        <XmlAttribute("NomeEntidade")> _
        Public Property NomeEntidade() As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeEntidade)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NomeEntidade, value)
            End Set
        End Property

        <XmlAttribute("Descricao")> _
        Public Property Descricao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Descricao, value)
            End Set
        End Property

        ''' <summary>
        ''' A null ValorRecibo reads as 0.0. ValorReciboHasValue tells it apart from a real zero
        ''' amount.
        ''' </summary>
        <XmlAttribute("ValorRecibo")> _
        Public Property ValorRecibo() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorRecibo)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return 0.0
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorRecibo, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False clears the amount to null. Setting True writes 0 only when the amount is
        ''' currently null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorReciboHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorRecibo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorRecibo)
                If Not value Then
                    SetColumnValue(Columns.ValorRecibo, Nothing)
                Else
                    If (value And (Not obj.HasValue)) Then
                        SetColumnValue(Columns.ValorRecibo, 0)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("FormaPagamento")> _
        Public Property FormaPagamento() As String
            Get
                Return GetColumnValue(Of String)(Columns.FormaPagamento)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.FormaPagamento, value)
            End Set
        End Property

        ''' <summary>
        ''' Stored as text of up to 50 characters, so a cheque number keeps leading zeros and any
        ''' non-digit characters.
        ''' </summary>
        <XmlAttribute("NumeroCheque")> _
        Public Property NumeroCheque() As String
            Get
                Return GetColumnValue(Of String)(Columns.NumeroCheque)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NumeroCheque, value)
            End Set
        End Property

        <XmlAttribute("NomeBanco")> _
        Public Property NomeBanco() As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeBanco)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NomeBanco, value)
            End Set
        End Property

        ''' <summary>
        ''' A null CreatedOn reads as 1 January 1900. CreatedOnHasValue reports whether a date is
        ''' actually stored.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting True on a null CreatedOn writes 1 January 1900. Setting False stores null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim obj As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else
                    If (value And (Not obj.HasValue)) Then
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                    End If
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

        ''' <summary>
        ''' A null ModifiedOn reads as 1 January 1900, as with the other date columns.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False clears ModifiedOn to null. Setting True writes 1 January 1900 only when it
        ''' is currently null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim obj As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else
                    If (value And (Not obj.HasValue)) Then
                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                    End If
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

#Region "Typed Columns"

        ''' <summary>
        ''' Position 0 in the list built by GetTableSchema. Like every typed column accessor below,
        ''' it reads by index, not by name, and goes through Schema, so calling it first builds the
        ''' schema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ReciboColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property AnoEconomicoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroReciboColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property DataReciboColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_FornecedorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property NIFEntidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property NomeEntidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ValorReciboColumn() As TableSchema.TableColumn
            Get
                ' Index 9 must stay aligned with ValorRecibo's place in the Add order above.
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property FormaPagamentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroChequeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property NomeBancoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 16, the last of the 17 columns added in GetTableSchema.
                Return Schema.Columns(16)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names that the properties pass to GetColumnValue and
        ''' SetColumnValue. These strings, not the property names, identify the columns, which is
        ''' why "PK_Recibo", "FK_Escola" and "FK_Fornecedor" keep the database casing.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance member, and Shared
            ''' fields do not count. This field is what lets the structure compile.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_Recibo As String = "PK_Recibo"
            Public Shared Fk_Escola As String = "FK_Escola"
            Public Shared AnoEconomico As String = "AnoEconomico"
            Public Shared NumeroRecibo As String = "NumeroRecibo"
            Public Shared DataRecibo As String = "DataRecibo"
            Public Shared Fk_Fornecedor As String = "FK_Fornecedor"
            Public Shared NIFEntidade As String = "NIFEntidade"
            Public Shared NomeEntidade As String = "NomeEntidade"
            Public Shared Descricao As String = "Descricao"
            Public Shared ValorRecibo As String = "ValorRecibo"
            Public Shared FormaPagamento As String = "FormaPagamento"
            Public Shared NumeroCheque As String = "NumeroCheque"
            Public Shared NomeBanco As String = "NomeBanco"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region

#Region "Shared Methods"
        ''' <summary>
        ''' Creates and saves a new row from the given values. It takes no Pk_Recibo, because that
        ''' column is AutoIncrement. The Integer, Double and DateTime arguments go through
        ''' non-nullable setters, so those columns are always stored with a value: passing 0 stores
        ''' 0, not null. Only the String arguments can leave a column as Nothing.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varAnoEconomico As Integer, ByVal varNumeroRecibo As String, ByVal varDataRecibo As DateTime, ByVal varFk_Fornecedor As Integer, ByVal varNIFEntidade As String, ByVal varNomeEntidade As String, ByVal varDescricao As String, ByVal varValorRecibo As Double, ByVal varFormaPagamento As String, ByVal varNumeroCheque As String, ByVal varNomeBanco As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New Recibo()
            item.Fk_Escola = varFk_Escola
            item.AnoEconomico = varAnoEconomico
            item.NumeroRecibo = varNumeroRecibo
            item.DataRecibo = varDataRecibo
            item.Fk_Fornecedor = varFk_Fornecedor
            item.NIFEntidade = varNIFEntidade
            item.NomeEntidade = varNomeEntidade
            item.Descricao = varDescricao
            item.ValorRecibo = varValorRecibo
            item.FormaPagamento = varFormaPagamento
            item.NumeroCheque = varNumeroCheque
            item.NomeBanco = varNomeBanco
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            ' Saves under the web request's user name when an HTTP context exists, and otherwise
            ' under the current thread principal's name. The helper therefore runs both inside and
            ' outside an ASP.NET request.
            If Not HttpContext.Current Is Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Writes the given values to the record with key varPk_Recibo without loading it first.
        ''' Each column is assigned from an argument, so a caller must pass the current values of
        ''' fields it does not mean to change; passing 0 or 1 January 1900 stores exactly that.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Recibo As Integer, ByVal varFk_Escola As Integer, ByVal varAnoEconomico As Integer, ByVal varNumeroRecibo As String, ByVal varDataRecibo As DateTime, ByVal varFk_Fornecedor As Integer, ByVal varNIFEntidade As String, ByVal varNomeEntidade As String, ByVal varDescricao As String, ByVal varValorRecibo As Double, ByVal varFormaPagamento As String, ByVal varNumeroCheque As String, ByVal varNomeBanco As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New Recibo()
            item.Pk_Recibo = varPk_Recibo
            item.Fk_Escola = varFk_Escola
            item.AnoEconomico = varAnoEconomico
            item.NumeroRecibo = varNumeroRecibo
            item.DataRecibo = varDataRecibo
            item.Fk_Fornecedor = varFk_Fornecedor
            item.NIFEntidade = varNIFEntidade
            item.NomeEntidade = varNomeEntidade
            item.Descricao = varDescricao
            item.ValorRecibo = varValorRecibo
            item.FormaPagamento = varFormaPagamento
            item.NumeroCheque = varNumeroCheque
            item.NomeBanco = varNomeBanco
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            ' The parameterless constructor called MarkNew, so without this line Save would treat
            ' the record as new. Clearing IsNew makes it save against the key set above.
            item.IsNew = False
            ' Chooses the user name for Save the same way Insert does: the HTTP user when a
            ' request context exists, otherwise the thread principal.
            If Not HttpContext.Current Is Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

    End Class
End Namespace
