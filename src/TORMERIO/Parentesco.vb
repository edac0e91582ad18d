Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the U_Parentesco table.
    ''' </summary>
    <Serializable()> _
    Public Class Parentesco
        Inherits ActiveRecord(Of Parentesco)

        ''' <summary>
        ''' Order matters: the schema must be built before SetDefaults reads its columns, and
        ''' MarkNew comes last so that a save inserts a new row.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Fills the record from the row with this PK_Parentesco; keyID goes to LoadByKey
        ''' unchanged.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Single shared path into GetTableSchema, used by the constructors and by Schema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Gives access to the definition without an instance, creating it on first use.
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
            ' Runs the build once; afterwards the stored definition is reused and nothing is
            ' registered again.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("U_Parentesco", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_Parentesco As New TableSchema.TableColumn(schema)
                colvarPk_Parentesco.ColumnName = "PK_Parentesco"
                colvarPk_Parentesco.DataType = DbType.Int32
                ' The key is generated by the database on insert.
                colvarPk_Parentesco.AutoIncrement = True
                colvarPk_Parentesco.IsNullable = False
                colvarPk_Parentesco.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_Parentesco)

                Dim colvarDescricao As New TableSchema.TableColumn(schema)
                colvarDescricao.ColumnName = "Descricao"
                ' Non-Unicode text of up to 255 characters; the column is nullable, so Descricao
                ' may come back as Nothing.
                colvarDescricao.DataType = DbType.AnsiString
                colvarDescricao.MaxLength = 255
                colvarDescricao.IsNullable = True
                schema.Columns.Add(colvarDescricao)

                BaseSchema = schema
                ' The registration name and the table name passed to the constructor have to be
                ' the same string.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("U_Parentesco", schema)
            End If
        End Sub
#End Region

#Region "Props"
        <XmlAttribute("Pk_Parentesco")> _
        Public Property Pk_Parentesco() As Integer
            Get
                ' Both accessors go through the column names in Columns, which must equal the
                ' ColumnName values set in the schema.
                Return GetColumnValue(Of Integer)(Columns.Pk_Parentesco)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Parentesco, value)
            End Set
        End Property

        <XmlAttribute("Descricao")> _
        Public Property Descricao() As String
            Get
                ' Returns Nothing when the nullable Descricao column holds no value.
                Return GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Descricao, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        Public Structure Columns
            ''' <summary>
            ''' Required instance field, since a VB structure cannot consist only of shared members.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_Parentesco As String = "PK_Parentesco"
            Public Shared Descricao As String = "Descricao"
        End Structure
#End Region
    End Class

End Namespace
