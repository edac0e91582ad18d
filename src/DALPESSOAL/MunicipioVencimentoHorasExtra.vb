Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the MunicipioVencimentoHorasExtra table. It holds the key, the only column
    ''' that this project's code uses (written for MunicipioVencimentoHorasExtraCollection).
    ''' </summary>
    <Serializable()> _
    Public Class MunicipioVencimentoHorasExtra
        Inherits ActiveRecord(Of MunicipioVencimentoHorasExtra)

        ''' <summary>
        ''' SetSQLProps runs first so the schema is in place for SetDefaults. MarkNew then marks the
        ''' record as not yet stored, so saving it inserts a MunicipioVencimentoHorasExtra row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        Protected Shared Sub SetSQLProps()
            ' IsSchemaInitialized turns every call after the first into a no-op. That is why both
            ' the constructor and Schema can call this freely.
            If IsSchemaInitialized Then Return
            Dim schema As New TableSchema.Table("MunicipioVencimentoHorasExtra", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.SchemaName = "dbo"
            ' The only column described is the key: an Int32 the database generates on insert,
            ' named PK_MunicipioVencimentoHorasExtra exactly as the property below reads it.
            schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_MunicipioVencimentoHorasExtra", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
            BaseSchema = schema
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("MunicipioVencimentoHorasExtra", schema)
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        Public Property Pk_MunicipioVencimentoHorasExtra As Integer
            Get
                ' Reads through the column name, not a field. The string must stay identical to
                ' the one in SetSQLProps, or no column of this schema is addressed.
                Return GetColumnValue(Of Integer)("PK_MunicipioVencimentoHorasExtra")
            End Get
            Set(ByVal value As Integer)
                SetColumnValue("PK_MunicipioVencimentoHorasExtra", value)
            End Set
        End Property
    End Class
End Namespace
