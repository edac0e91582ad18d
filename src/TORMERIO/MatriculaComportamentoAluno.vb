Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the M_MatriculaComportamentoAluno table;
    ''' it holds only the key, as nothing in this project reads its columns.
    ''' </summary>
    <Serializable()> _
    Public Class MatriculaComportamentoAluno
        Inherits ActiveRecord(Of MatriculaComportamentoAluno)

        ''' <summary>
        ''' Builds the schema first because SetDefaults works from the columns registered on it;
        ''' MarkNew then flags the record so that saving it inserts a row instead of updating one.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Same setup as the parameterless constructor, except that LoadByKey fills the record from
        ''' the row whose PK_MatriculaComportamentoAluno equals keyID, which is passed through
        ''' unchanged as an Object.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Shared entry point that both constructors and the Schema property go through to make
        ''' sure the table definition exists.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Builds the definition lazily on first access, so callers can read the schema without
        ''' constructing a record.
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
            ' The guard keeps repeated calls cheap and stops the table from being registered with
            ' the provider a second time.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("M_MatriculaComportamentoAluno", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_MatriculaComportamentoAluno As New TableSchema.TableColumn(schema)
                colvarPk_MatriculaComportamentoAluno.ColumnName = "PK_MatriculaComportamentoAluno"
                colvarPk_MatriculaComportamentoAluno.DataType = DbType.Int32
                ' The key is an identity column, so a new record gets its value from the database
                ' when it is inserted.
                colvarPk_MatriculaComportamentoAluno.AutoIncrement = True
                colvarPk_MatriculaComportamentoAluno.IsNullable = False
                colvarPk_MatriculaComportamentoAluno.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_MatriculaComportamentoAluno)

                BaseSchema = schema
                ' The name used for registration must match the table name given to the
                ' TableSchema.Table constructor above.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("M_MatriculaComportamentoAluno", schema)
            End If
        End Sub
#End Region

#Region "Props"
        <XmlAttribute("Pk_MatriculaComportamentoAluno")> _
        Public Property Pk_MatriculaComportamentoAluno() As Integer
            Get
                ' Reads through the name kept in Columns, which must match ColumnName in the
                ' schema exactly, including the upper-case PK prefix.
                Return GetColumnValue(Of Integer)(Columns.Pk_MatriculaComportamentoAluno)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_MatriculaComportamentoAluno, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        Public Structure Columns
            ''' <summary>
            ''' A VB structure needs at least one instance member; the shared name constants alone
            ''' would not compile.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_MatriculaComportamentoAluno As String = "PK_MatriculaComportamentoAluno"
        End Structure
#End Region
    End Class

End Namespace
