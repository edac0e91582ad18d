Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the M_RegistoDisciplinar table;
    ''' it holds only the key, as nothing in this project reads its columns.
    ''' </summary>
    <Serializable()> _
    Public Class RegistoDisciplinar
        Inherits ActiveRecord(Of RegistoDisciplinar)

        ''' <summary>
        ''' Builds the schema before SetDefaults reads its columns, then MarkNew makes the next save
        ''' an insert.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the row whose PK_RegistoDisciplinar equals keyID once the schema with that key
        ''' exists.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Shared step that both constructors and Schema use to reach GetTableSchema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Creates the definition the first time it is read, so no instance is needed to get it.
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
            ' Ensures the definition is built and added to the provider once only.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("M_RegistoDisciplinar", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_RegistoDisciplinar As New TableSchema.TableColumn(schema)
                colvarPk_RegistoDisciplinar.ColumnName = "PK_RegistoDisciplinar"
                colvarPk_RegistoDisciplinar.DataType = DbType.Int32
                ' Identity column whose value the database assigns on insert.
                colvarPk_RegistoDisciplinar.AutoIncrement = True
                colvarPk_RegistoDisciplinar.IsNullable = False
                colvarPk_RegistoDisciplinar.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_RegistoDisciplinar)

                BaseSchema = schema
                ' The name passed to AddSchema must be the same as the table name used above.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("M_RegistoDisciplinar", schema)
            End If
        End Sub
#End Region

#Region "Props"
        <XmlAttribute("Pk_RegistoDisciplinar")> _
        Public Property Pk_RegistoDisciplinar() As Integer
            Get
                ' The getter and setter go through the name in Columns, which must match the
                ' schema's ColumnName exactly.
                Return GetColumnValue(Of Integer)(Columns.Pk_RegistoDisciplinar)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_RegistoDisciplinar, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        Public Structure Columns
            ''' <summary>
            ''' Kept only because VB requires one instance member in a structure.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_RegistoDisciplinar As String = "PK_RegistoDisciplinar"
        End Structure
#End Region
    End Class

End Namespace
