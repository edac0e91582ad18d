' Maps one row of the dbo.RequisicaoFundosResumo table to a SubSonic active record, using the data
' provider named SubSonicProviderInovarPessoal. The table definition is built once, the first time
' a constructor, Schema or CreateQuery needs it. It is then kept in BaseSchema and registered with
' the provider, so later instances, queries and the index-based column properties all share it.
' Typed properties read and write column values through GetColumnValue and SetColumnValue, keyed
' by the database names held in Columns. Nullable columns read as 0 or 1 January 1900 when NULL,
' and each has a companion HasValue property. The shared Insert and Update helpers build a record
' from plain arguments and save it under the current user's name.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations

' ReSharper disable InconsistentNaming
Namespace LorroTix.DALPESSOAL

    ''' <summary>
    ''' Active record for the RequisicaoFundosResumo table.
    ''' </summary>
    <Serializable()> _
    Public Class RequisicaoFundosResumo
        Inherits ActiveRecord(Of RequisicaoFundosResumo)

        ''' <summary>
        ''' Starts a blank row. SetSQLProps runs first so the shared schema exists before
        ''' SetDefaults applies column defaults. MarkNew flags the record so that a later Save takes
        ''' the insert path rather than the update path.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Like the default constructor, except that defaults are applied only when
        ''' useDatabaseDefaults is True, and through ForceDefaults rather than SetDefaults. With
        ''' False no defaults are applied, but the record is still marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Shared by the constructors that always start from defaults, so that they make the same
        ''' base call.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value. The defaults set first are overwritten
        ''' by whatever LoadByKey reads. Unlike the two constructors above, this one does not call
        ''' MarkNew, so the new or existing state is left to the load.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row whose column columnName equals columnValue. The strings in Columns, such
        ''' as FK_FolhaCofre, are the database names this class itself uses for its columns.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Used by every constructor and by Schema. It only forwards to GetTableSchema, which does
        ''' nothing once the table has been built.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Gives callers the shared table definition without creating an instance.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Covers a caller that reads Schema before any constructor has run: the definition
                ' is built on demand instead of returning Nothing.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the table definition for this type. Each column gets its database name, DbType,
        ''' length, nullability and key flags, and is appended to tbl.Columns in a fixed order.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' This guard makes repeated constructor calls reuse the existing definition instead of
            ' building and registering a new one each time.
            If Not IsSchemaInitialized Then
                ' The provider name here must match the literal used in the AddSchema call at the
                ' end of this block, or the table would be registered with a different provider
                ' than the one it was built for.
                Dim tbl As TableSchema.Table = New TableSchema.Table("RequisicaoFundosResumo", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                tbl.Columns = New TableSchema.TableColumnCollection()
                ' Places the table in the dbo schema, which the provider uses when it qualifies
                ' the table name.
                tbl.SchemaName = "dbo"

                ' Column order matters. The shared *Column properties below fetch columns by
                ' position, so PK_RequisicaoFundosResumo must stay at index 0, and each later Add
                ' keeps its index, up to DeletedBy at 12.
                Dim colvarPk_RequisicaoFundosResumo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarPk_RequisicaoFundosResumo.ColumnName = "PK_RequisicaoFundosResumo"
                colvarPk_RequisicaoFundosResumo.DataType = System.Data.DbType.Int32
                colvarPk_RequisicaoFundosResumo.MaxLength = 0
                ' An identity key: the only column that is auto-incremented and not nullable.
                ' Insert below never assigns it and leaves the value to the database.
                colvarPk_RequisicaoFundosResumo.AutoIncrement = True
                colvarPk_RequisicaoFundosResumo.IsNullable = False
                colvarPk_RequisicaoFundosResumo.IsPrimaryKey = True
                colvarPk_RequisicaoFundosResumo.IsForeignKey = False
                colvarPk_RequisicaoFundosResumo.IsReadOnly = False
                tbl.Columns.Add(colvarPk_RequisicaoFundosResumo)

                ' A nullable Int32 column. IsForeignKey stays False, so this schema records no
                ' relationship for it, even though the name suggests one.
                Dim colvarFk_RequisicaoFundos As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFk_RequisicaoFundos.ColumnName = "Fk_RequisicaoFundos"
                colvarFk_RequisicaoFundos.DataType = System.Data.DbType.Int32
                colvarFk_RequisicaoFundos.MaxLength = 0
                colvarFk_RequisicaoFundos.AutoIncrement = False
                colvarFk_RequisicaoFundos.IsNullable = True
                colvarFk_RequisicaoFundos.IsPrimaryKey = False
                colvarFk_RequisicaoFundos.IsForeignKey = False
                colvarFk_RequisicaoFundos.IsReadOnly = False
                tbl.Columns.Add(colvarFk_RequisicaoFundos)

                Dim colvarTipoRegisto As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarTipoRegisto.ColumnName = "TipoRegisto"
                colvarTipoRegisto.DataType = System.Data.DbType.Int32
                colvarTipoRegisto.MaxLength = 0
                colvarTipoRegisto.AutoIncrement = False
                colvarTipoRegisto.IsNullable = True
                colvarTipoRegisto.IsPrimaryKey = False
                colvarTipoRegisto.IsForeignKey = False
                colvarTipoRegisto.IsReadOnly = False
                tbl.Columns.Add(colvarTipoRegisto)

                ' AnsiString is a non-Unicode character type. MaxLength 100 is the length declared
                ' for this column, while fixed-width types such as Int32, Double and DateTime use
                ' 0.
                Dim colvarDescricaoRegisto As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarDescricaoRegisto.ColumnName = "DescricaoRegisto"
                colvarDescricaoRegisto.DataType = System.Data.DbType.AnsiString
                colvarDescricaoRegisto.MaxLength = 100
                colvarDescricaoRegisto.AutoIncrement = False
                colvarDescricaoRegisto.IsNullable = True
                colvarDescricaoRegisto.IsPrimaryKey = False
                colvarDescricaoRegisto.IsForeignKey = False
                colvarDescricaoRegisto.IsReadOnly = False
                tbl.Columns.Add(colvarDescricaoRegisto)

                ' The database spelling is FK_FolhaCofre with an upper-case K, while the property
                ' and XML attribute use Fk_FolhaCofre. Columns.Fk_FolhaCofre holds the database
                ' spelling.
                Dim colvarFk_FolhaCofre As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFk_FolhaCofre.ColumnName = "FK_FolhaCofre"
                colvarFk_FolhaCofre.DataType = System.Data.DbType.Int32
                colvarFk_FolhaCofre.MaxLength = 0
                colvarFk_FolhaCofre.AutoIncrement = False
                colvarFk_FolhaCofre.IsNullable = True
                colvarFk_FolhaCofre.IsPrimaryKey = False
                colvarFk_FolhaCofre.IsForeignKey = False
                colvarFk_FolhaCofre.IsReadOnly = False
                tbl.Columns.Add(colvarFk_FolhaCofre)

                ' A nullable Double amount. Every column except the key allows NULL.
                Dim colvarValorEntradaFC As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarValorEntradaFC.ColumnName = "ValorEntradaFC"
                colvarValorEntradaFC.DataType = System.Data.DbType.Double
                colvarValorEntradaFC.MaxLength = 0
                colvarValorEntradaFC.AutoIncrement = False
                colvarValorEntradaFC.IsNullable = True
                colvarValorEntradaFC.IsPrimaryKey = False
                colvarValorEntradaFC.IsForeignKey = False
                colvarValorEntradaFC.IsReadOnly = False
                tbl.Columns.Add(colvarValorEntradaFC)

                ' A nullable DateTime. Its property maps NULL to 1 January 1900.
                Dim colvarDataEntradaFC As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarDataEntradaFC.ColumnName = "DataEntradaFC"
                colvarDataEntradaFC.DataType = System.Data.DbType.DateTime
                colvarDataEntradaFC.MaxLength = 0
                colvarDataEntradaFC.AutoIncrement = False
                colvarDataEntradaFC.IsNullable = True
                colvarDataEntradaFC.IsPrimaryKey = False
                colvarDataEntradaFC.IsForeignKey = False
                colvarDataEntradaFC.IsReadOnly = False
                tbl.Columns.Add(colvarDataEntradaFC)

                ' The six audit columns from here to DeletedBy alternate a nullable DateTime with
                ' an AnsiString of up to 250 characters.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = System.Data.DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                tbl.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = System.Data.DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tbl.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = System.Data.DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                tbl.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = System.Data.DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tbl.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = System.Data.DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                tbl.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = System.Data.DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                tbl.Columns.Add(colvarDeletedBy)

                ' Storing the table in BaseSchema makes it the one definition that Schema,
                ' CreateQuery and the index-based column properties return from now on.
                BaseSchema = tbl
                ' Registers the same table object with the provider under the table name, so
                ' lookups through the provider by that name find this definition.
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("RequisicaoFundosResumo", tbl)
            End If
        End Sub

        ''' <summary>
        ''' Starts a SubSonic Query over this table. Reading Schema builds the table definition
        ''' first if no instance has done so yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

        ''' <summary>
        ''' The key column is not nullable, so it is exposed as a plain Integer with no HasValue
        ''' companion. The XML attribute is named Pk_ while the database column is PK_.
        ''' </summary>
        <XmlAttribute("Pk_RequisicaoFundosResumo")> _
        Public Property Pk_RequisicaoFundosResumo() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_RequisicaoFundosResumo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_RequisicaoFundosResumo, value)
            End Set
        End Property

        ''' <summary>
        ''' A nullable Int32 exposed as Integer: NULL reads as 0, so a stored 0 and a missing value
        ''' look the same. Use Fk_RequisicaoFundosHasValue to tell them apart.
        ''' </summary>
        <XmlAttribute("Fk_RequisicaoFundos")> _
        Public Property Fk_RequisicaoFundos() As Integer
            Get
                Dim stored As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RequisicaoFundos)
                If Not stored.HasValue Then
                    Return 0
                Else
                    Return stored.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' The setter always stores a non-null value. The only way to write NULL through
                ' this class is to set Fk_RequisicaoFundosHasValue to False.
                SetColumnValue(Columns.Fk_RequisicaoFundos, value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML so that serialization carries only the value attribute. Reads True
        ''' exactly when the column holds a non-null value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_RequisicaoFundosHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RequisicaoFundos).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim stored As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RequisicaoFundos)
                ' Setting False clears the column to NULL. Setting True fills in 0 only when the
                ' column is NULL and leaves an existing value alone. For example, 42 stays 42,
                ' while NULL becomes 0 and then reads back as 0 with HasValue True.
                If Not value Then
                    SetColumnValue(Columns.Fk_RequisicaoFundos, Nothing)
                ElseIf value And Not stored.HasValue Then
                    SetColumnValue(Columns.Fk_RequisicaoFundos, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads NULL as 0, just like Fk_RequisicaoFundos, so a stored 0 cannot be told from NULL
        ''' without TipoRegistoHasValue.
        ''' </summary>
        <XmlAttribute("TipoRegisto")> _
        Public Property TipoRegisto() As Integer
            Get
                Dim stored As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoRegisto)
                If Not stored.HasValue Then
                    Return 0
                Else
                    Return stored.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.TipoRegisto, value)
            End Set
        End Property

        ''' <summary>
        ''' The same rules as Fk_RequisicaoFundosHasValue: True only for a non-null column, False
        ''' writes NULL, and True writes 0 only over a NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TipoRegistoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.TipoRegisto).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim stored As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoRegisto)
                If Not value Then
                    SetColumnValue(Columns.TipoRegisto, Nothing)
                ElseIf value And Not stored.HasValue Then
                    SetColumnValue(Columns.TipoRegisto, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns have no HasValue companion. Values pass straight to and from the record,
        ''' with no conversion, trimming or length check against the declared 100 characters.
        ''' </summary>
        <XmlAttribute("DescricaoRegisto")> _
        Public Property DescricaoRegisto() As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoRegisto)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DescricaoRegisto, value)
            End Set
        End Property

        ''' <summary>
        ''' Backed by the database column FK_FolhaCofre. NULL reads as 0.
        ''' </summary>
        <XmlAttribute("Fk_FolhaCofre")> _
        Public Property Fk_FolhaCofre() As Integer
            Get
                Dim stored As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaCofre)
                If Not stored.HasValue Then
                    Return 0
                Else
                    Return stored.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_FolhaCofre, value)
            End Set
        End Property

        ''' <summary>
        ''' False writes NULL. True writes 0 only when the column is currently NULL and otherwise
        ''' keeps the stored value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_FolhaCofreHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaCofre).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim stored As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaCofre)
                If Not value Then
                    SetColumnValue(Columns.Fk_FolhaCofre, Nothing)
                ElseIf value And Not stored.HasValue Then
                    SetColumnValue(Columns.Fk_FolhaCofre, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' NULL reads as 0, so a stored 0.0 and a NULL both return 0. Check ValorEntradaFCHasValue
        ''' when the difference matters.
        ''' </summary>
        <XmlAttribute("ValorEntradaFC")> _
        Public Property ValorEntradaFC() As Double
            Get
                Dim stored As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorEntradaFC)
                If Not stored.HasValue Then
                    Return 0
                Else
                    Return stored.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorEntradaFC, value)
            End Set
        End Property

        ''' <summary>
        ''' Same contract as the other HasValue properties, applied to the Double amount.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorEntradaFCHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.ValorEntradaFC).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim stored As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorEntradaFC)
                If Not value Then
                    SetColumnValue(Columns.ValorEntradaFC, Nothing)
                ElseIf value And Not stored.HasValue Then
                    SetColumnValue(Columns.ValorEntradaFC, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' NULL dates read as 1 January 1900, not DateTime.MinValue. A real stored value of exactly
        ''' 1900-01-01 is therefore indistinguishable from NULL through this getter alone.
        ''' </summary>
        <XmlAttribute("DataEntradaFC")> _
        Public Property DataEntradaFC() As DateTime
            Get
                Dim result As DateTime
                Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEntradaFC)
                If Not stored.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = stored.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataEntradaFC, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports whether DataEntradaFC is non-null, which is the only reliable test given the
        ''' 1900-01-01 substitute the getter returns.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataEntradaFCHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEntradaFC).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEntradaFC)
                If Not value Then
                    SetColumnValue(Columns.DataEntradaFC, Nothing)
                ElseIf value And Not stored.HasValue Then
                    ' Over a NULL, this stores the same 1900-01-01 date the getter would have
                    ' returned. Reading back therefore gives an unchanged date, now with HasValue
                    ' True.
                    SetColumnValue(Columns.DataEntradaFC, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Audit date with the same rule as DataEntradaFC: NULL reads as 1 January 1900.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As DateTime
                Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not stored.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = stored.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Same contract as DataEntradaFCHasValue, applied to CreatedOn. True over a NULL writes
        ''' 1900-01-01.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not stored.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain string pass-through like DescricaoRegisto. The schema declares up to 250
        ''' characters.
        ''' </summary>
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
        ''' NULL reads as 1 January 1900. Use ModifiedOnHasValue to tell that date apart from a
        ''' NULL.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim result As DateTime
                Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not stored.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = stored.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' False writes NULL. True writes 1900-01-01 only over a NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not stored.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain string pass-through. The schema declares up to 250 characters.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' NULL reads as 1 January 1900, so callers checking whether a deletion date exists should
        ''' test DeletedOnHasValue rather than compare dates.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim result As DateTime
                Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not stored.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = stored.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' The same contract as the other date HasValue properties, applied to DeletedOn.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not stored.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain string pass-through. The schema declares up to 250 characters.
        ''' </summary>
        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Creates and saves a new row in one call, leaving the key to the database. Every argument
        ''' has a non-nullable type and goes through a value setter, so every nullable column gets a
        ''' value. For example, passing New DateTime(1900, 1, 1) for varDeletedOn stores that date
        ''' rather than NULL.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_RequisicaoFundos As Integer, ByVal varTipoRegisto As Integer, ByVal varDescricaoRegisto As String, ByVal varFk_FolhaCofre As Integer, ByVal varValorEntradaFC As Double, ByVal varDataEntradaFC As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As RequisicaoFundosResumo = New RequisicaoFundosResumo()
            item.Fk_RequisicaoFundos = varFk_RequisicaoFundos
            item.TipoRegisto = varTipoRegisto
            item.DescricaoRegisto = varDescricaoRegisto
            item.Fk_FolhaCofre = varFk_FolhaCofre
            item.ValorEntradaFC = varValorEntradaFC
            item.DataEntradaFC = varDataEntradaFC
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            ' Inside an ASP.NET request, the request user's name is passed to Save.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Outside a web request, the current thread principal's name is used instead.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Writes every column of the row with key varPk_RequisicaoFundosResumo without reading it
        ''' first. Columns that should not change must still be passed their current values. The
        ''' same no-NULL rule as Insert applies.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_RequisicaoFundosResumo As Integer, ByVal varFk_RequisicaoFundos As Integer, ByVal varTipoRegisto As Integer, ByVal varDescricaoRegisto As String, ByVal varFk_FolhaCofre As Integer, ByVal varValorEntradaFC As Double, ByVal varDataEntradaFC As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As RequisicaoFundosResumo = New RequisicaoFundosResumo()
            ' The key assigned here identifies which row Save updates.
            item.Pk_RequisicaoFundosResumo = varPk_RequisicaoFundosResumo
            item.Fk_RequisicaoFundos = varFk_RequisicaoFundos
            item.TipoRegisto = varTipoRegisto
            item.DescricaoRegisto = varDescricaoRegisto
            item.Fk_FolhaCofre = varFk_FolhaCofre
            item.ValorEntradaFC = varValorEntradaFC
            item.DataEntradaFC = varDataEntradaFC
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            ' The constructor marked this instance new. Clearing IsNew makes Save take the update
            ' path for the row with this key, instead of inserting a new row.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Index 0 of the shared schema. These positions depend on the Add order in GetTableSchema,
        ''' and reading Schema builds the table first if needed.
        ''' </summary>
        Public Shared ReadOnly Property Pk_RequisicaoFundosResumoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_RequisicaoFundosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property TipoRegistoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoRegistoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_FolhaCofreColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property ValorEntradaFCColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property DataEntradaFCColumn() As TableSchema.TableColumn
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

        ''' <summary>
        ''' Index 12 is the last column added, DeletedBy.
        ''' </summary>
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        ''' <summary>
        ''' Database column names used as keys by every GetColumnValue and SetColumnValue call
        ''' above. Each string must equal a ColumnName set in GetTableSchema, including the
        ''' upper-case PK_ and FK_ spellings.
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            Public Shared Pk_RequisicaoFundosResumo As String = "PK_RequisicaoFundosResumo"
            Public Shared Fk_RequisicaoFundos As String = "Fk_RequisicaoFundos"
            Public Shared TipoRegisto As String = "TipoRegisto"
            Public Shared DescricaoRegisto As String = "DescricaoRegisto"
            ''' <summary>
            ''' FK_ here, not Fk_, to match the column name in the schema.
            ''' </summary>
            Public Shared Fk_FolhaCofre As String = "FK_FolhaCofre"
            Public Shared ValorEntradaFC As String = "ValorEntradaFC"
            Public Shared DataEntradaFC As String = "DataEntradaFC"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
        End Structure

    End Class
End Namespace
