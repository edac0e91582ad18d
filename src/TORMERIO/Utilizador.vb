Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the RM_Utilizador table;
    ''' it holds only the key, as nothing in this project reads its columns.
    ''' </summary>
    <Serializable()> _
    Public Class Utilizador
        Inherits ActiveRecord(Of Utilizador)

        ''' <summary>
        ''' Builds an unsaved record. The schema comes first so that SetDefaults can read column
        ''' defaults, and MarkNew makes Save insert a row.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the row whose PK_Utilizador equals keyID. It is not marked new, so a later Save
        ''' updates that row.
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
                ' Builds the schema on demand when Schema is read before any constructor has run.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' The guard keeps the table from being described again, so every instance shares the
            ' one schema.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("RM_Utilizador", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_Utilizador As New TableSchema.TableColumn(schema)
                colvarPk_Utilizador.ColumnName = "PK_Utilizador"
                colvarPk_Utilizador.DataType = DbType.Int32
                colvarPk_Utilizador.AutoIncrement = True
                colvarPk_Utilizador.IsNullable = False
                colvarPk_Utilizador.IsPrimaryKey = True
                ' The key is the only column described for RM_Utilizador.
                schema.Columns.Add(colvarPk_Utilizador)

                BaseSchema = schema
                ' Registering the schema under RM_Utilizador lets the provider resolve the table
                ' by name for later queries.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("RM_Utilizador", schema)
            End If
        End Sub
#End Region

#Region "Props"
        <XmlAttribute("Pk_Utilizador")> _
        Public Property Pk_Utilizador() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Utilizador)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Utilizador, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' The field value must match the ColumnName in GetTableSchema, because values are read and
        ''' written by that name.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure needs at least one instance member, and this field meets
            ''' that rule.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_Utilizador As String = "PK_Utilizador"
        End Structure
#End Region
    End Class

End Namespace
