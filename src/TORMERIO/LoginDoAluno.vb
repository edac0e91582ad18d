Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the LoginDoAluno table;
    ''' it holds only the key, as nothing in this project reads its columns.
    ''' </summary>
    <Serializable()> _
    Public Class LoginDoAluno
        Inherits ActiveRecord(Of LoginDoAluno)

        ''' <summary>
        ''' A new LoginDoAluno is prepared with its schema and defaults, then marked new so that
        ''' Save inserts it.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the row with PK_LoginDoAluno equal to keyID. The schema must be in place before
        ''' LoadByKey builds its query.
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
        ''' Returns the shared schema, building it on the first call if BaseSchema is still Nothing.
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
            ' The definition is created and registered only the first time through. After that,
            ' IsSchemaInitialized skips this block.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("LoginDoAluno", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_LoginDoAluno As New TableSchema.TableColumn(schema)
                colvarPk_LoginDoAluno.ColumnName = "PK_LoginDoAluno"
                colvarPk_LoginDoAluno.DataType = DbType.Int32
                ' The key is database-assigned, so a saved new record receives its PK_LoginDoAluno
                ' from the insert.
                colvarPk_LoginDoAluno.AutoIncrement = True
                colvarPk_LoginDoAluno.IsNullable = False
                colvarPk_LoginDoAluno.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_LoginDoAluno)

                BaseSchema = schema
                ' AddSchema receives the table name LoginDoAluno under the same provider name that
                ' DB uses.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("LoginDoAluno", schema)
            End If
        End Sub
#End Region

#Region "Props"
        ''' <summary>
        ''' Integer access to the key through the column store. The lookup name comes from
        ''' Columns.Pk_LoginDoAluno.
        ''' </summary>
        <XmlAttribute("Pk_LoginDoAluno")> _
        Public Property Pk_LoginDoAluno() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_LoginDoAluno)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_LoginDoAluno, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        Public Structure Columns
            ''' <summary>
            ''' Visual Basic structures need at least one instance member, so this field exists only
            ''' to satisfy that rule. The shared name is what the class uses.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_LoginDoAluno As String = "PK_LoginDoAluno"
        End Structure
#End Region
    End Class

End Namespace
