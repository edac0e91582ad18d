Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the C_Disciplina table;
    ''' it holds the columns that this project's code reads.
    ''' </summary>
    <Serializable()> _
    Public Class Disciplina
        Inherits ActiveRecord(Of Disciplina)

        ''' <summary>
        ''' SetSQLProps runs first because SetDefaults reads the column list from BaseSchema.
        ''' MarkNew then makes the next save an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Fetches the C_Disciplina row whose primary key matches keyID, with the schema guaranteed
        ''' to exist first.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            LoadByKey(keyID)
        End Sub

        Protected Shared Sub SetSQLProps()
            ' Guard so the table definition is built and registered once per type, not on every
            ' construction.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("C_Disciplina", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.SchemaName = "dbo"
                ' Added first, so it sits at index 0, which is the position Pk_DisciplinaColumn
                ' reads.
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_Disciplina", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
                ' Declared as a nullable non-Unicode string column. The NomeExtenso property reads
                ' and writes it by the name held in Columns.
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "NomeExtenso", .DataType = DbType.AnsiString, .IsNullable = True})
                BaseSchema = schema
                ' Registering under "C_Disciplina" lets the provider find this schema by table
                ' name.
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_Disciplina", schema)
            End If
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        <XmlAttribute("Pk_Disciplina")> _
        Public Property Pk_Disciplina As Integer
            Get
                ' Value comes from the record's column store, keyed by the name "PK_Disciplina"
                ' taken from Columns.
                Return GetColumnValue(Of Integer)(Columns.Pk_Disciplina)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Disciplina, value)
            End Set
        End Property

        <XmlAttribute("NomeExtenso")> _
        Public Property NomeExtenso As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeExtenso)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NomeExtenso, value)
            End Set
        End Property

        ''' <summary>
        ''' The shared fields hold the database column names that the properties pass to
        ''' GetColumnValue and SetColumnValue. Each string must match the ColumnName given in
        ''' SetSQLProps.
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            Shared Pk_Disciplina As String = "PK_Disciplina"
            Shared NomeExtenso As String = "NomeExtenso"
        End Structure

        Public Shared ReadOnly Property Pk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                ' Positional lookup: index 0 is PK_Disciplina only because SetSQLProps adds it
                ' first. Reordering the Add calls changes what this returns.
                Return Schema.Columns(0)
            End Get
        End Property
    End Class
End Namespace
