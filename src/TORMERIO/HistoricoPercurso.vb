Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the HistoricoPercurso table;
    ''' it holds only the key, as nothing in this project reads its columns.
    ''' </summary>
    <Serializable()> _
    Public Class HistoricoPercurso
        Inherits ActiveRecord(Of HistoricoPercurso)

        ''' <summary>
        ''' Creates a record that does not yet exist in HistoricoPercurso. MarkNew makes Save
        ''' perform an insert, and SetSQLProps must come first so SetDefaults has the schema.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Reads the existing row whose PK_HistoricoPercurso equals keyID. The call order is
        ''' schema, then defaults, then load.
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
        ''' Builds the schema when it is first asked for and returns the shared BaseSchema from then
        ''' on.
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
            ' Runs only while the schema is uninitialized, so the table definition is created and
            ' handed to the provider once.
            If Not IsSchemaInitialized Then
                ' Unlike the other tables, this one has no letter-and-underscore prefix. Table,
                ' AddSchema and the key column all use the bare name HistoricoPercurso.
                Dim schema As New TableSchema.Table("HistoricoPercurso", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_HistoricoPercurso As New TableSchema.TableColumn(schema)
                colvarPk_HistoricoPercurso.ColumnName = "PK_HistoricoPercurso"
                colvarPk_HistoricoPercurso.DataType = DbType.Int32
                ' The key is database-generated, so a new record is saved without a
                ' caller-supplied PK_HistoricoPercurso.
                colvarPk_HistoricoPercurso.AutoIncrement = True
                colvarPk_HistoricoPercurso.IsNullable = False
                colvarPk_HistoricoPercurso.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_HistoricoPercurso)

                BaseSchema = schema
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("HistoricoPercurso", schema)
            End If
        End Sub
#End Region

#Region "Props"
        ''' <summary>
        ''' Reads and writes the key as an Integer, under the column name from Columns. XML output
        ''' uses the attribute Pk_HistoricoPercurso.
        ''' </summary>
        <XmlAttribute("Pk_HistoricoPercurso")> _
        Public Property Pk_HistoricoPercurso() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_HistoricoPercurso)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_HistoricoPercurso, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        Public Structure Columns
            ''' <summary>
            ''' Visual Basic requires every structure to hold an instance field, so x is there only
            ''' for that. The shared name is what lookups use.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_HistoricoPercurso As String = "PK_HistoricoPercurso"
        End Structure
#End Region
    End Class

End Namespace
