Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the R_TipoRegisto table.
    ''' </summary>
    <Serializable()> _
    Public Class TipoRegisto
        Inherits ActiveRecord(Of TipoRegisto)

        ''' <summary>
        ''' Builds an unsaved record. The schema is set up first because SetDefaults reads defaults
        ''' from its columns, and MarkNew makes a later Save insert a row.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the row whose PK_TipoRegisto equals keyID, after the schema and defaults are in
        ''' place.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Every constructor calls this before touching column values. It only starts the one-time
        ''' schema build.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#Region " Schema and Query Accessor  "
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Covers access to Schema before any instance exists, such as when a query is
                ' built from the type alone.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' The table is described once per type, and later calls skip straight past this block.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("R_TipoRegisto", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                ' The key is an auto-increment integer that cannot be null, so the database
                ' assigns it on insert.
                Dim colvarPk_TipoRegisto As New TableSchema.TableColumn(schema)
                colvarPk_TipoRegisto.ColumnName = "PK_TipoRegisto"
                colvarPk_TipoRegisto.DataType = DbType.Int32
                colvarPk_TipoRegisto.AutoIncrement = True
                colvarPk_TipoRegisto.IsNullable = False
                colvarPk_TipoRegisto.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_TipoRegisto)

                ' Properties left unset here, such as AutoIncrement or IsPrimaryKey, keep whatever
                ' values TableColumn gives them by default.
                Dim colvarDesignacao As New TableSchema.TableColumn(schema)
                colvarDesignacao.ColumnName = "Designacao"
                colvarDesignacao.DataType = DbType.AnsiString
                colvarDesignacao.MaxLength = 255
                colvarDesignacao.IsNullable = True
                schema.Columns.Add(colvarDesignacao)

                ' The audit columns are added after Designacao, so they take positions 2 to 5 in
                ' the column collection.
                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.IsNullable = True
                schema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.IsNullable = True
                schema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.IsNullable = True
                schema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.IsNullable = True
                schema.Columns.Add(colvarModifiedBy)

                BaseSchema = schema
                ' Registering under the table name lets the provider resolve R_TipoRegisto when
                ' queries are run against it.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("R_TipoRegisto", schema)
            End If
        End Sub
#End Region

#Region "Props"
        <XmlAttribute("Pk_TipoRegisto")> _
        Public Property Pk_TipoRegisto() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_TipoRegisto)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_TipoRegisto, value)
            End Set
        End Property

        ''' <summary>
        ''' Null in the column reads as Nothing, because the column is nullable and String is a
        ''' reference type.
        ''' </summary>
        <XmlAttribute("Designacao")> _
        Public Property Designacao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Designacao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Designacao, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' The field values must match the ColumnName strings in GetTableSchema, since
        ''' SetColumnValue and GetColumnValue look values up by them.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure needs at least one instance member, and this field meets
            ''' that rule.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_TipoRegisto As String = "PK_TipoRegisto"
            Public Shared Designacao As String = "Designacao"
            ''' <summary>
            ''' These four names exist for the audit columns, but this class declares no properties
            ''' for them.
            ''' </summary>
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure
#End Region
    End Class

End Namespace
