Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the P_NotificacaoApagadaProfessorLog table;
    ''' it holds only the key, as nothing in this project reads its columns.
    ''' </summary>
    <Serializable()> _
    Public Class NotificacaoApagadaProfessorLog
        Inherits ActiveRecord(Of NotificacaoApagadaProfessorLog)

        ''' <summary>
        ''' Runs the shared schema setup, applies column defaults from that schema, then marks the
        ''' record as new so that Save inserts it.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key; the schema setup must come first because the
        ''' lookup depends on the key column registered there.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Shared wrapper around GetTableSchema, called by both constructors and by Schema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Lazy accessor: the first read builds the definition, and later reads return the stored
        ''' BaseSchema.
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
            ' Without this check each new instance would rebuild the column list and add the table
            ' to the provider again.
            If Not IsSchemaInitialized Then
                ' The definition is bound to the SubSonicProviderIdentificacao provider and the
                ' dbo schema, so generated SQL targets dbo.P_NotificacaoApagadaProfessorLog.
                Dim schema As New TableSchema.Table("P_NotificacaoApagadaProfessorLog", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_NotificacaoApagadaProfessorLog As New TableSchema.TableColumn(schema)
                colvarPk_NotificacaoApagadaProfessorLog.ColumnName = "PK_NotificacaoApagadaProfessorLog"
                colvarPk_NotificacaoApagadaProfessorLog.DataType = DbType.Int32
                ' Identity key: the database assigns it on insert, so the caller does not supply
                ' it for new rows.
                colvarPk_NotificacaoApagadaProfessorLog.AutoIncrement = True
                colvarPk_NotificacaoApagadaProfessorLog.IsNullable = False
                colvarPk_NotificacaoApagadaProfessorLog.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_NotificacaoApagadaProfessorLog)

                BaseSchema = schema
                ' Must use the same table name as the constructor call above so that lookups by
                ' name find this definition.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("P_NotificacaoApagadaProfessorLog", schema)
            End If
        End Sub
#End Region

#Region "Props"
        <XmlAttribute("Pk_NotificacaoApagadaProfessorLog")> _
        Public Property Pk_NotificacaoApagadaProfessorLog() As Integer
            Get
                ' The column name comes from Columns rather than a literal, so a rename only has
                ' to change there and in the schema.
                Return GetColumnValue(Of Integer)(Columns.Pk_NotificacaoApagadaProfessorLog)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_NotificacaoApagadaProfessorLog, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        Public Structure Columns
            ''' <summary>
            ''' Present only because a VB structure must declare at least one instance member.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_NotificacaoApagadaProfessorLog As String = "PK_NotificacaoApagadaProfessorLog"
        End Structure
#End Region
    End Class

End Namespace
