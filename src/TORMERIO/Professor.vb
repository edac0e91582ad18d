Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the D_Professor table;
    ''' it holds the key and the columns that this project's code uses.
    ''' </summary>
    <Serializable()> _
    Public Class Professor
        Inherits ActiveRecord(Of Professor)

        ''' <summary>
        ''' The schema is built first because SetDefaults walks its columns; MarkNew then sets up an
        ''' insert for the next save.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the professor row with this PK_Professor once the schema that declares the key
        ''' exists.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Shared setup reached by both constructors and by Schema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Creates the definition on first read so that it can be used without a record instance.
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
            ' Builds the three-column definition only once and skips the work on every later call.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("D_Professor", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_Professor As New TableSchema.TableColumn(schema)
                colvarPk_Professor.ColumnName = "PK_Professor"
                colvarPk_Professor.DataType = DbType.Int32
                ' The key is database-generated on insert.
                colvarPk_Professor.AutoIncrement = True
                colvarPk_Professor.IsNullable = False
                colvarPk_Professor.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_Professor)

                Dim colvarNome As New TableSchema.TableColumn(schema)
                colvarNome.ColumnName = "Nome"
                ' Nome is nullable non-Unicode text of up to 255 characters, so the property can
                ' return Nothing.
                colvarNome.DataType = DbType.AnsiString
                colvarNome.MaxLength = 255
                colvarNome.IsNullable = True
                schema.Columns.Add(colvarNome)

                Dim colvarApagado As New TableSchema.TableColumn(schema)
                colvarApagado.ColumnName = "Apagado"
                ' Apagado is a nullable boolean with no property below; code reaches it by the
                ' name in Columns.Apagado, for example in query criteria.
                colvarApagado.DataType = DbType.Boolean
                colvarApagado.IsNullable = True
                schema.Columns.Add(colvarApagado)

                BaseSchema = schema
                ' Must be registered under the same name as the table given to the constructor
                ' above.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_Professor", schema)
            End If
        End Sub
#End Region

#Region "Props"
        <XmlAttribute("Pk_Professor")> _
        Public Property Pk_Professor() As Integer
            Get
                ' Reads by the name in Columns, which must equal the schema's ColumnName.
                Return GetColumnValue(Of Integer)(Columns.Pk_Professor)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Professor, value)
            End Set
        End Property

        <XmlAttribute("Nome")> _
        Public Property Nome() As String
            Get
                ' Returns Nothing when the nullable Nome column is empty.
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        Public Structure Columns
            ''' <summary>
            ''' Needed because a VB structure must have at least one instance member.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_Professor As String = "PK_Professor"
            Public Shared Nome As String = "Nome"
            ''' <summary>
            ''' Only way to name Apagado here, since the class has no property for it.
            ''' </summary>
            Public Shared Apagado As String = "Apagado"
        End Structure
#End Region
    End Class

End Namespace
