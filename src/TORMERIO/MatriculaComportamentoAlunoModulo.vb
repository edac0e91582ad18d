Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the M_MatriculaComportamentoAlunoModulo table;
    ''' it holds only the key, as nothing in this project reads its columns.
    ''' </summary>
    <Serializable()> _
    Public Class MatriculaComportamentoAlunoModulo
        Inherits ActiveRecord(Of MatriculaComportamentoAlunoModulo)

        ''' <summary>
        ''' The schema has to exist before SetDefaults runs, since defaults are applied per
        ''' registered column; MarkNew makes a later save an insert.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the row whose PK_MatriculaComportamentoAlunoModulo equals keyID; the schema is
        ''' built first so the key column is known when LoadByKey builds its lookup.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Kept as a separate shared step so the constructors and Schema share one path into
        ''' GetTableSchema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Lets code obtain the table definition before any instance is created, building it on the
        ''' first read.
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
            ' Builds and registers the definition only once; later calls fall straight through.
            If Not IsSchemaInitialized Then
                ' Every table here uses the SubSonicProviderIdentificacao provider, and the same
                ' provider name is used for registration below, so the two must stay in step.
                Dim schema As New TableSchema.Table("M_MatriculaComportamentoAlunoModulo", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_MatriculaComportamentoAlunoModulo As New TableSchema.TableColumn(schema)
                colvarPk_MatriculaComportamentoAlunoModulo.ColumnName = "PK_MatriculaComportamentoAlunoModulo"
                colvarPk_MatriculaComportamentoAlunoModulo.DataType = DbType.Int32
                ' Marked as auto-increment, so the database supplies the key and a new record need
                ' not set it before saving.
                colvarPk_MatriculaComportamentoAlunoModulo.AutoIncrement = True
                colvarPk_MatriculaComportamentoAlunoModulo.IsNullable = False
                colvarPk_MatriculaComportamentoAlunoModulo.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_MatriculaComportamentoAlunoModulo)

                BaseSchema = schema
                ' Registration key and table name are the same string; changing one without the
                ' other would leave the provider holding the definition under a different name.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("M_MatriculaComportamentoAlunoModulo", schema)
            End If
        End Sub
#End Region

#Region "Props"
        <XmlAttribute("Pk_MatriculaComportamentoAlunoModulo")> _
        Public Property Pk_MatriculaComportamentoAlunoModulo() As Integer
            Get
                ' GetColumnValue looks the value up by column name, so the string in Columns has
                ' to equal the schema's ColumnName.
                Return GetColumnValue(Of Integer)(Columns.Pk_MatriculaComportamentoAlunoModulo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_MatriculaComportamentoAlunoModulo, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        Public Structure Columns
            ''' <summary>
            ''' Placeholder instance field; VB rejects a structure whose only members are shared.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_MatriculaComportamentoAlunoModulo As String = "PK_MatriculaComportamentoAlunoModulo"
        End Structure
#End Region
    End Class

End Namespace
