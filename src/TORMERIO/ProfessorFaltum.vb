Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO
    ''' <summary>
    ''' ActiveRecord class which wraps the P_ProfessorFalta table.
    ''' </summary>
    <Serializable()> _
    Public Class ProfessorFaltum
        Inherits ActiveRecord(Of ProfessorFaltum)
        ''' <summary>
        ''' The schema is built before SetDefaults because defaults come from the columns declared
        ''' in GetTableSchema; MarkNew makes the next save an insert.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the row with this PK_ProfessorFalta; the key column must already be in the schema
        ''' when LoadByKey runs.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Shared wrapper called by the constructors and by Schema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Lazily builds the P_ProfessorFalta definition on first access.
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
            ' Builds and registers the five-column definition once; later calls reuse the stored
            ' BaseSchema.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("P_ProfessorFalta", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_ProfessorFalta As New TableSchema.TableColumn(schema)
                colvarPk_ProfessorFalta.ColumnName = "PK_ProfessorFalta"
                colvarPk_ProfessorFalta.DataType = DbType.Int32
                ' Identity key supplied by the database on insert.
                colvarPk_ProfessorFalta.AutoIncrement = True
                colvarPk_ProfessorFalta.IsNullable = False
                colvarPk_ProfessorFalta.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_ProfessorFalta)

                Dim colvarFk_GrupoOpcaoDisciplinar As New TableSchema.TableColumn(schema)
                colvarFk_GrupoOpcaoDisciplinar.ColumnName = "FK_GrupoOpcaoDisciplinar"
                colvarFk_GrupoOpcaoDisciplinar.DataType = DbType.Int32
                ' Nullable integer with no property on this class; it is reached only by its name
                ' in Columns.
                colvarFk_GrupoOpcaoDisciplinar.IsNullable = True
                schema.Columns.Add(colvarFk_GrupoOpcaoDisciplinar)

                Dim colvarAplicacao As New TableSchema.TableColumn(schema)
                colvarAplicacao.ColumnName = "Aplicacao"
                colvarAplicacao.DataType = DbType.AnsiString
                ' Aplicacao holds non-Unicode text of at most 50 characters.
                colvarAplicacao.MaxLength = 50
                colvarAplicacao.IsNullable = True
                schema.Columns.Add(colvarAplicacao)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                ' ModifiedOn and ModifiedBy are both nullable, so rows may have neither filled in.
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.IsNullable = True
                schema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                ' Allows up to 250 characters.
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.IsNullable = True
                schema.Columns.Add(colvarModifiedBy)

                BaseSchema = schema
                ' The registration key repeats the table name, and the two must be changed
                ' together.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("P_ProfessorFalta", schema)
            End If
        End Sub
#End Region

#Region "Columns Struct"
        Public Structure Columns
            ''' <summary>
            ''' Instance placeholder that VB requires in every structure.
            ''' </summary>
            Dim x As Int32
            ''' <summary>
            ''' The class declares no properties, so these names are the only typed handle on its
            ''' columns, passed to the base class's get and set by name or used in queries.
            ''' </summary>
            Public Shared Pk_ProfessorFalta As String = "PK_ProfessorFalta"
            Public Shared Fk_GrupoOpcaoDisciplinar As String = "FK_GrupoOpcaoDisciplinar"
            Public Shared Aplicacao As String = "Aplicacao"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure
#End Region
    End Class

End Namespace
