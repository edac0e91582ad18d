Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the PessoalSubstTemporaria table. It holds the key, the only column
    ''' that this project's code uses (written for PessoalSubstTemporariumCollection).
    ''' </summary>
    <Serializable()> _
    Public Class PessoalSubstTemporarium
        Inherits ActiveRecord(Of PessoalSubstTemporarium)

        ''' <summary>
        ''' Sets up the shared schema if needed, applies column defaults, then MarkNew so that
        ''' saving inserts rather than updates.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        Protected Shared Sub SetSQLProps()
            If IsSchemaInitialized Then Return
            ' The table name is PessoalSubstTemporaria, not the class name. The same string is
            ' used again below when the schema is registered with the provider.
            Dim schema As New TableSchema.Table("PessoalSubstTemporaria", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.SchemaName = "dbo"
            ' The key column is PK_PessoalSubstTemporaria, an auto-incremented Int32 filled by the
            ' database on insert. The property below must use this exact name.
            schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_PessoalSubstTemporaria", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
            BaseSchema = schema
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("PessoalSubstTemporaria", schema)
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        Public Property Pk_PessoalSubstTemporaria As Integer
            Get
                ' The property is spelled Pk_PessoalSubstTemporaria, but it reads the column by
                ' the schema's name, PK_PessoalSubstTemporaria.
                Return GetColumnValue(Of Integer)("PK_PessoalSubstTemporaria")
            End Get
            Set(ByVal value As Integer)
                SetColumnValue("PK_PessoalSubstTemporaria", value)
            End Set
        End Property
    End Class
End Namespace
