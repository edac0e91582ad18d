Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the E_EmailEnviado table;
    ''' it holds only the key, as nothing in this project reads its columns.
    ''' </summary>
    <Serializable()> _
    Public Class EmailEnviado
        Inherits ActiveRecord(Of EmailEnviado)

        ''' <summary>
        ''' Prepares an unsaved record in three steps: schema, defaults, then MarkNew, so a later
        ''' Save inserts into E_EmailEnviado.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Looks up the row by PK_EmailEnviado. The schema must already exist because the key
        ''' lookup is built from it.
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
        ''' Lazily creates the table definition, so reading Schema works even when no EmailEnviado
        ''' has been constructed yet.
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
            ' Guarded so the definition is built and registered once. Afterwards every instance
            ' shares the BaseSchema set below.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("E_EmailEnviado", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_EmailEnviado As New TableSchema.TableColumn(schema)
                colvarPk_EmailEnviado.ColumnName = "PK_EmailEnviado"
                colvarPk_EmailEnviado.DataType = DbType.Int32
                ' Because the key is AutoIncrement, a new record gets its value from the database
                ' when it is inserted.
                colvarPk_EmailEnviado.AutoIncrement = True
                colvarPk_EmailEnviado.IsNullable = False
                colvarPk_EmailEnviado.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_EmailEnviado)

                BaseSchema = schema
                ' Registers the schema with the same provider name that DB uses, under the table's
                ' own name.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("E_EmailEnviado", schema)
            End If
        End Sub
#End Region

#Region "Props"
        ''' <summary>
        ''' The key is exposed as Integer through GetColumnValue and SetColumnValue, using the
        ''' column name held in Columns.
        ''' </summary>
        <XmlAttribute("Pk_EmailEnviado")> _
        Public Property Pk_EmailEnviado() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_EmailEnviado)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_EmailEnviado, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        Public Structure Columns
            ''' <summary>
            ''' Visual Basic requires a structure to have at least one instance member, which is why
            ''' x exists. Callers use the shared string instead.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_EmailEnviado As String = "PK_EmailEnviado"
        End Structure
#End Region
    End Class

End Namespace
