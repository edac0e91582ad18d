Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the E_EmailApagado table;
    ''' it holds only the key, as nothing in this project reads its columns.
    ''' </summary>
    <Serializable()> _
    Public Class EmailApagado
        Inherits ActiveRecord(Of EmailApagado)

        ''' <summary>
        ''' Creates a new record. SetSQLProps runs first so SetDefaults has columns to work on, and
        ''' MarkNew tells Save to insert rather than update.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' keyID is matched against PK_EmailApagado. The schema built on the line before this one
        ''' is what LoadByKey queries through.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Returns the shared schema, building it on the first call while BaseSchema is still
        ''' Nothing.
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
            ' This block is skipped once the schema exists, so repeated constructions reuse one
            ' definition and AddSchema is reached only on the first build.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("E_EmailApagado", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_EmailApagado As New TableSchema.TableColumn(schema)
                colvarPk_EmailApagado.ColumnName = "PK_EmailApagado"
                colvarPk_EmailApagado.DataType = DbType.Int32
                ' The database generates this key, so a freshly saved record takes its number from
                ' the insert.
                colvarPk_EmailApagado.AutoIncrement = True
                colvarPk_EmailApagado.IsNullable = False
                colvarPk_EmailApagado.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_EmailApagado)

                BaseSchema = schema
                ' AddSchema receives the table name, the same string passed to the Table
                ' constructor above.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("E_EmailApagado", schema)
            End If
        End Sub
#End Region

#Region "Props"
        ''' <summary>
        ''' The getter converts the stored value to Integer. The XML attribute name follows the
        ''' property's casing (Pk_) rather than the column's (PK_).
        ''' </summary>
        <XmlAttribute("Pk_EmailApagado")> _
        Public Property Pk_EmailApagado() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_EmailApagado)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_EmailApagado, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        Public Structure Columns
            ''' <summary>
            ''' Required because a Visual Basic structure needs an instance field. Only the shared
            ''' name below is read by the class.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_EmailApagado As String = "PK_EmailApagado"
        End Structure
#End Region
    End Class

End Namespace
