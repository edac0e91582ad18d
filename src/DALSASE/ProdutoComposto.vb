' Maps one row of the dbo.P_ProdutoComposto table, reached through the SubSonicProviderGallerex
' provider, as a SubSonic active record. Every constructor first makes sure the shared table
' schema is built and registered, then either prepares a new record or loads an existing row by
' key or by one column. Typed properties read and write values through GetColumnValue and
' SetColumnValue, keyed by the names in the Columns structure. Null value columns read as fixed
' defaults, and companion HasValue properties expose and control the null state. The shared Insert
' and Update helpers fill a fresh instance from arguments and save it under the current user's
' name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE

    ''' <summary>
    ''' The value properties carry XmlAttribute, so XmlSerializer writes each column as an
    ''' attribute, while the HasValue properties are XmlIgnore. A null column therefore appears in
    ''' XML as its defaulted value (0 or 1 January 1900), not as a null.
    ''' </summary>
    <Serializable()> _
    Public Class ProdutoComposto
        Inherits ActiveRecord(Of ProdutoComposto)

#Region "Default Settings"
        ''' <summary>
        ''' SetSQLProps runs first so the shared schema exists before any column value is touched.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            ' MarkNew comes after the defaults, flagging the record so that the next Save inserts
            ' it.
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor this never calls SetDefaults: True calls
        ''' ForceDefaults instead, and False leaves the columns unset. Either way the record is
        ''' marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' The parameterless constructor and both loading constructors apply defaults through this
        ''' single routine.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Defaults are applied before LoadByKey fills the record from the row whose primary key is
        ''' keyID. MarkNew is not called here, unlike in the constructors that build a fresh record.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Same sequence as the key constructor, but the row is found by any one column. columnName
        ''' should be one of the Columns names, e.g. Columns.Quantidade with a Double value.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub
#End Region

#Region "Schema and Query Accessor"
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' The schema is built lazily on first access, so shared members such as CreateQuery and
        ''' the typed column properties work before any instance exists.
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
        ''' Builds the schema once, guarded by IsSchemaInitialized. It then registers the schema
        ''' with the SubSonicProviderGallerex provider under the table name, so queries against it can
        ''' be resolved.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then

                'Schema declaration
                Dim _TS As New TableSchema.Table("P_ProdutoComposto", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                _TS.Columns = New TableSchema.TableColumnCollection
                _TS.SchemaName = "dbo"
                'columns

                Dim colvarPk_ProdutoComposto As New TableSchema.TableColumn(_TS)
                ' Column order here matters: the typed column properties read Schema.Columns by
                ' index, from 0 for this key through 7 for ModifiedBy.
                colvarPk_ProdutoComposto.ColumnName = "PK_ProdutoComposto"
                colvarPk_ProdutoComposto.DataType = DbType.Int32
                colvarPk_ProdutoComposto.MaxLength = 0
                ' Marked as an identity column, so Insert never sets it and the database supplies
                ' the key.
                colvarPk_ProdutoComposto.AutoIncrement = true
                colvarPk_ProdutoComposto.IsNullable = false
                colvarPk_ProdutoComposto.IsPrimaryKey = true
                colvarPk_ProdutoComposto.IsForeignKey = false
                colvarPk_ProdutoComposto.IsReadOnly = false
                _TS.Columns.Add(colvarPk_ProdutoComposto)

                Dim colvarFk_ProdutoConfiguracao As New TableSchema.TableColumn(_TS)
                colvarFk_ProdutoConfiguracao.ColumnName = "FK_ProdutoConfiguracao"
                colvarFk_ProdutoConfiguracao.DataType = DbType.Int32
                colvarFk_ProdutoConfiguracao.MaxLength = 0
                colvarFk_ProdutoConfiguracao.AutoIncrement = false
                colvarFk_ProdutoConfiguracao.IsNullable = true
                colvarFk_ProdutoConfiguracao.IsPrimaryKey = false
                ' IsForeignKey is False despite the FK_ prefix in the name, so the schema records
                ' no relationship for this column.
                colvarFk_ProdutoConfiguracao.IsForeignKey = false
                colvarFk_ProdutoConfiguracao.IsReadOnly = false
                _TS.Columns.Add(colvarFk_ProdutoConfiguracao)

                Dim colvarFk_ProdutoConfiguracaoUnitario As New TableSchema.TableColumn(_TS)
                colvarFk_ProdutoConfiguracaoUnitario.ColumnName = "FK_ProdutoConfiguracaoUnitario"
                colvarFk_ProdutoConfiguracaoUnitario.DataType = DbType.Int32
                colvarFk_ProdutoConfiguracaoUnitario.MaxLength = 0
                colvarFk_ProdutoConfiguracaoUnitario.AutoIncrement = false
                colvarFk_ProdutoConfiguracaoUnitario.IsNullable = true
                colvarFk_ProdutoConfiguracaoUnitario.IsPrimaryKey = false
                colvarFk_ProdutoConfiguracaoUnitario.IsForeignKey = false
                colvarFk_ProdutoConfiguracaoUnitario.IsReadOnly = false
                _TS.Columns.Add(colvarFk_ProdutoConfiguracaoUnitario)

                Dim colvarQuantidade As New TableSchema.TableColumn(_TS)
                colvarQuantidade.ColumnName = "Quantidade"
                colvarQuantidade.DataType = DbType.Double
                colvarQuantidade.MaxLength = 0
                colvarQuantidade.AutoIncrement = false
                colvarQuantidade.IsNullable = true
                colvarQuantidade.IsPrimaryKey = false
                colvarQuantidade.IsForeignKey = false
                colvarQuantidade.IsReadOnly = false
                _TS.Columns.Add(colvarQuantidade)

                Dim colvarCreatedOn As New TableSchema.TableColumn(_TS)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.[DateTime]
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = false
                colvarCreatedOn.IsNullable = true
                colvarCreatedOn.IsPrimaryKey = false
                colvarCreatedOn.IsForeignKey = false
                colvarCreatedOn.IsReadOnly = false
                _TS.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(_TS)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                ' CreatedBy and ModifiedBy are the only AnsiString columns and the only ones with
                ' a non-zero MaxLength (50); every other column uses 0.
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = false
                colvarCreatedBy.IsNullable = true
                colvarCreatedBy.IsPrimaryKey = false
                colvarCreatedBy.IsForeignKey = false
                colvarCreatedBy.IsReadOnly = false
                _TS.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(_TS)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.[DateTime]
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = false
                colvarModifiedOn.IsNullable = true
                colvarModifiedOn.IsPrimaryKey = false
                colvarModifiedOn.IsForeignKey = false
                colvarModifiedOn.IsReadOnly = false
                _TS.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(_TS)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = false
                colvarModifiedBy.IsNullable = true
                colvarModifiedBy.IsPrimaryKey = false
                colvarModifiedBy.IsForeignKey = false
                colvarModifiedBy.IsReadOnly = false
                _TS.Columns.Add(colvarModifiedBy)

                ' BaseSchema is assigned before the provider registration, and the Schema property
                ' checks it to decide whether a build is needed.
                BaseSchema = _TS

                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("P_ProdutoComposto", _TS)
            End If
        End Sub
#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Going through Schema rather than BaseSchema guarantees that the table is built before
        ''' the Query is created.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Property Methods"

        ''' <summary>
        ''' Read as a plain Integer because the schema declares this column not nullable, so it has
        ''' no default substitution and no HasValue companion.
        ''' </summary>
        <XmlAttribute("Pk_ProdutoComposto")> _
        Public Property Pk_ProdutoComposto() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_ProdutoComposto)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_ProdutoComposto, value)
            End Set
        End Property

        ''' <summary>
        ''' The getter reads by the literal "FK_ProdutoConfiguracao", while the setter uses
        ''' Columns.Fk_ProdutoConfiguracao. Both hold the same text, so a rename must change both.
        ''' </summary>
        <XmlAttribute("Fk_ProdutoConfiguracao")> _
        Public Property Fk_ProdutoConfiguracao() As Integer
            Get
                ' If the value in the database is null, then we'll return our default value (if there is one)
                Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))("FK_ProdutoConfiguracao")
                ' A null key reads as 0, so this property alone cannot tell null from a stored 0;
                ' Fk_ProdutoConfiguracaoHasValue tells them apart.
                If Not retVal.HasValue Then
                    Return 0
                Else
                    Return retVal.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_ProdutoConfiguracao, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports whether the column is non-null. Assigning False stores Nothing. Assigning True
        ''' stores 0 only when the column is null, and leaves an existing value such as 17
        ''' unchanged.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ProdutoConfiguracaoHasValue() As Boolean
            Get
                Dim value As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProdutoConfiguracao)
                If value.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(value As Boolean)
                Dim var As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProdutoConfiguracao)
                If Not value Then
                    SetColumnValue(Columns.Fk_ProdutoConfiguracao, Nothing)
                Else If value And Not var.HasValue Then
                    SetColumnValue(Columns.Fk_ProdutoConfiguracao, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null-to-0 mapping and HasValue pairing as Fk_ProdutoConfiguracao, with the same
        ''' literal-versus-Columns name duplication in getter and setter.
        ''' </summary>
        <XmlAttribute("Fk_ProdutoConfiguracaoUnitario")> _
        Public Property Fk_ProdutoConfiguracaoUnitario() As Integer
            Get
                ' If the value in the database is null, then we'll return our default value (if there is one)
                Dim retVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))("FK_ProdutoConfiguracaoUnitario")
                If Not retVal.HasValue Then
                    Return 0
                Else
                    Return retVal.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_ProdutoConfiguracaoUnitario, value)
            End Set
        End Property

        ''' <summary>
        ''' Assigning False nulls the column; assigning True writes 0 only if it was null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ProdutoConfiguracaoUnitarioHasValue() As Boolean
            Get
                Dim value As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProdutoConfiguracaoUnitario)
                If value.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(value As Boolean)
                Dim var As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProdutoConfiguracaoUnitario)
                If Not value Then
                    SetColumnValue(Columns.Fk_ProdutoConfiguracaoUnitario, Nothing)
                Else If value And Not var.HasValue Then
                    SetColumnValue(Columns.Fk_ProdutoConfiguracaoUnitario, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Typed Double to match DbType.Double in the schema; a null quantity reads as 0.
        ''' </summary>
        <XmlAttribute("Quantidade")> _
        Public Property Quantidade() As Double
            Get
                ' If the value in the database is null, then we'll return our default value (if there is one)
                Dim retVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))("Quantidade")
                If Not retVal.HasValue Then
                    Return 0
                Else
                    Return retVal.Value
                End If
            End Get
            Set(value As Double)
                SetColumnValue(Columns.Quantidade, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property QuantidadeHasValue() As Boolean
            Get
                Dim value As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Quantidade)
                If value.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(value As Boolean)
                ' Marking the quantity present writes 0 only over a null, so a stored 2.5 survives
                ' being set True.
                Dim var As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Quantidade)
                If Not value Then
                    SetColumnValue(Columns.Quantidade, Nothing)
                Else If value And Not var.HasValue Then
                    SetColumnValue(Columns.Quantidade, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' If the value in the database is null, then we'll return our default value (if there is one)
                Dim retVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))("CreatedOn")
                ' A null CreatedOn reads as 1 January 1900 rather than DateTime.MinValue, so only
                ' CreatedOnHasValue reveals the null.
                If Not retVal.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return retVal.Value
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim value As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If value.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(value As Boolean)
                Dim var As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else If value And Not var.HasValue Then
                    ' Marking a null date present writes the same 1 January 1900 the getter
                    ' already reported. CreatedOn reads the same before and after, while
                    ' CreatedOnHasValue flips from False to True.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String is a reference type, so unlike the value columns this property has no default
        ''' substitution and no HasValue companion.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' If the value in the database is null, then we'll return our default value (if there is one)
                Dim retVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))("ModifiedOn")
                ' Same 1 January 1900 substitution as CreatedOn, paired with ModifiedOnHasValue.
                If Not retVal.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return retVal.Value
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Dim value As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If value.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(value As Boolean)
                Dim var As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else If value And Not var.HasValue Then
                    ' As with CreatedOn, only a null ModifiedOn is overwritten, and it is
                    ' overwritten with the same date the getter already returns.
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' The parameterless constructor marks the item new, so Save inserts it and the identity
        ''' column supplies the key. The Integer, Double and DateTime arguments are non-nullable, so
        ''' this helper always writes a value to those columns and never a null.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_ProdutoConfiguracao As Integer,ByVal varFk_ProdutoConfiguracaoUnitario As Integer,ByVal varQuantidade As Double,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String)
            Dim item As New ProdutoComposto()

            item.Fk_ProdutoConfiguracao = varFk_ProdutoConfiguracao
            item.Fk_ProdutoConfiguracaoUnitario = varFk_ProdutoConfiguracaoUnitario
            item.Quantidade = varQuantidade
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' Inside a web request the name comes from the request's user. Outside one,
            ' HttpContext.Current is Nothing and the thread's principal supplies the name passed
            ' to Save.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If


        End Sub

        ''' <summary>
        ''' The row is not read first: all seven data columns are overwritten with the given values.
        ''' Callers must therefore pass the current values of any columns they do not mean to
        ''' change.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ProdutoComposto As Integer,ByVal varFk_ProdutoConfiguracao As Integer,ByVal varFk_ProdutoConfiguracaoUnitario As Integer,ByVal varQuantidade As Double,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String)
            Dim item As New ProdutoComposto()

            item.Pk_ProdutoComposto = varPk_ProdutoComposto
            item.Fk_ProdutoConfiguracao = varFk_ProdutoConfiguracao
            item.Fk_ProdutoConfiguracaoUnitario = varFk_ProdutoConfiguracaoUnitario
            item.Quantidade = varQuantidade
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' Clearing IsNew undoes the constructor's MarkNew, so Save updates the row keyed by
            ' varPk_ProdutoComposto instead of inserting a new one.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Index 0 depends on the Add order in GetTableSchema; inserting or reordering a column
        ''' there shifts every index in this region.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ProdutoCompostoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ProdutoConfiguracaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ProdutoConfiguracaoUnitarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property QuantidadeColumn() As TableSchema.TableColumn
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
                ' Index 7 is the eighth and last column added in GetTableSchema.
                Return Schema.Columns(7)
            End Get
        End Property

#End Region

        ''' <summary>
        ''' Shared column-name strings that the properties use as keys for GetColumnValue and
        ''' SetColumnValue. Each must match the ColumnName set in GetTableSchema exactly, or lookups
        ''' miss.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_ProdutoComposto As String = "PK_ProdutoComposto"
            Public Shared Fk_ProdutoConfiguracao As String = "FK_ProdutoConfiguracao"
            Public Shared Fk_ProdutoConfiguracaoUnitario As String = "FK_ProdutoConfiguracaoUnitario"
            Public Shared Quantidade As String = "Quantidade"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

    End Class

End Namespace
