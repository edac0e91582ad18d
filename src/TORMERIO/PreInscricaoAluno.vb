Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the I_PreInscricaoAluno table;
    ''' it holds only the key, as nothing in this project reads its columns.
    ''' </summary>
    <Serializable()> _
    Public Class PreInscricaoAluno
        Inherits ActiveRecord(Of PreInscricaoAluno)

        ''' <summary>
        ''' Sets up the schema, applies defaults from its columns, then marks the record as new so
        ''' that saving inserts a row.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the row whose PK_PreInscricaoAluno equals keyID, after the schema that defines the
        ''' key column is in place.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Shared step that routes every caller to GetTableSchema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Builds the schema on first read if nothing has been stored yet, then returns it.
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
            ' Guard so the definition is built and registered with the provider only once.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("I_PreInscricaoAluno", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_PreInscricaoAluno As New TableSchema.TableColumn(schema)
                colvarPk_PreInscricaoAluno.ColumnName = "PK_PreInscricaoAluno"
                colvarPk_PreInscricaoAluno.DataType = DbType.Int32
                ' Identity column: the value comes from the database when the row is inserted.
                colvarPk_PreInscricaoAluno.AutoIncrement = True
                colvarPk_PreInscricaoAluno.IsNullable = False
                colvarPk_PreInscricaoAluno.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_PreInscricaoAluno)

                BaseSchema = schema
                ' Registered under the same name as the table definition above; the two strings
                ' must agree.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("I_PreInscricaoAluno", schema)
            End If
        End Sub
#End Region

#Region "Props"
        <XmlAttribute("Pk_PreInscricaoAluno")> _
        Public Property Pk_PreInscricaoAluno() As Integer
            Get
                ' Looks the value up by the name in Columns, which must match the schema's
                ' ColumnName, PK prefix included.
                Return GetColumnValue(Of Integer)(Columns.Pk_PreInscricaoAluno)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_PreInscricaoAluno, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        Public Structure Columns
            ''' <summary>
            ''' VB needs one instance member in a structure; the shared constants do not count.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_PreInscricaoAluno As String = "PK_PreInscricaoAluno"
        End Structure
#End Region
    End Class

End Namespace
