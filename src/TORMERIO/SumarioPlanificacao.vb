Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the D_SumarioPlanificacao table;
    ''' it holds only the key, as nothing in this project reads its columns.
    ''' </summary>
    <Serializable()> _
    Public Class SumarioPlanificacao
        Inherits ActiveRecord(Of SumarioPlanificacao)

        ''' <summary>
        ''' Builds an unsaved record. The shared schema must exist first because SetDefaults fills
        ''' values from its columns, and MarkNew makes a later Save insert a row rather than update
        ''' one.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the row whose PK_SumarioPlanificacao equals keyID. The schema is built before the
        ''' load so that the key column is known.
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
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Reading Schema before any constructor has run finds BaseSchema unset, so the
                ' table description is built on demand here.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' The guard keeps the table from being described and registered again, so later calls
            ' reuse the one schema.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("D_SumarioPlanificacao", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_SumarioPlanificacao As New TableSchema.TableColumn(schema)
                colvarPk_SumarioPlanificacao.ColumnName = "PK_SumarioPlanificacao"
                colvarPk_SumarioPlanificacao.DataType = DbType.Int32
                colvarPk_SumarioPlanificacao.AutoIncrement = True
                colvarPk_SumarioPlanificacao.IsNullable = False
                colvarPk_SumarioPlanificacao.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_SumarioPlanificacao)

                BaseSchema = schema
                ' Registering the table by name with this provider lets queries built elsewhere
                ' find the schema.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_SumarioPlanificacao", schema)
            End If
        End Sub
#End Region

#Region "Props"
        <XmlAttribute("Pk_SumarioPlanificacao")> _
        Public Property Pk_SumarioPlanificacao() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_SumarioPlanificacao)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_SumarioPlanificacao, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Each field holds the exact ColumnName used in GetTableSchema, because values are stored
        ''' and read by that name.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure needs at least one instance member, and this field meets
            ''' that rule.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_SumarioPlanificacao As String = "PK_SumarioPlanificacao"
        End Structure
#End Region
    End Class

End Namespace
