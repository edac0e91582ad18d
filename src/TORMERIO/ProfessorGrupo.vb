Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the D_ProfessorGrupo table;
    ''' it holds the key and the columns that this project's code uses.
    ''' </summary>
    <Serializable()> _
    Public Class ProfessorGrupo
        Inherits ActiveRecord(Of ProfessorGrupo)

        ''' <summary>
        ''' The schema setup comes first so SetDefaults can read its columns; MarkNew makes the next
        ''' save an insert.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the row with this PK_ProfessorGrupo; LoadByKey relies on the key column registered
        ''' by the schema setup.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Shared entry point into GetTableSchema, used by the constructors and by Schema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Builds the D_ProfessorGrupo definition on first read and returns the stored one
        ''' afterwards.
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
            ' Builds the three-column definition only once, so later instances do not register it
            ' again.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("D_ProfessorGrupo", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_ProfessorGrupo As New TableSchema.TableColumn(schema)
                colvarPk_ProfessorGrupo.ColumnName = "PK_ProfessorGrupo"
                colvarPk_ProfessorGrupo.DataType = DbType.Int32
                ' The key is generated by the database when a row is inserted.
                colvarPk_ProfessorGrupo.AutoIncrement = True
                colvarPk_ProfessorGrupo.IsNullable = False
                colvarPk_ProfessorGrupo.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_ProfessorGrupo)

                Dim colvarFk_Professor As New TableSchema.TableColumn(schema)
                colvarFk_Professor.ColumnName = "FK_Professor"
                colvarFk_Professor.DataType = DbType.Int32
                ' FK_Professor is a nullable integer; the column name suggests a link to
                ' D_Professor, but the schema declares no constraint.
                colvarFk_Professor.IsNullable = True
                schema.Columns.Add(colvarFk_Professor)

                Dim colvarIdEnumGrupo As New TableSchema.TableColumn(schema)
                colvarIdEnumGrupo.ColumnName = "IdEnumGrupo"
                colvarIdEnumGrupo.DataType = DbType.AnsiString
                ' IdEnumGrupo holds at most 50 non-Unicode characters and has no property; it is
                ' reached through Columns.IdEnumGrupo.
                colvarIdEnumGrupo.MaxLength = 50
                colvarIdEnumGrupo.IsNullable = True
                schema.Columns.Add(colvarIdEnumGrupo)

                BaseSchema = schema
                ' Registered under the same name as the table given to the constructor; the two
                ' strings must stay identical.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_ProfessorGrupo", schema)
            End If
        End Sub
#End Region

#Region "Props"
        <XmlAttribute("Pk_ProfessorGrupo")> _
        Public Property Pk_ProfessorGrupo() As Integer
            Get
                ' Accessors read and write through the names in Columns, which must equal the
                ' ColumnName values in the schema.
                Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorGrupo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_ProfessorGrupo, value)
            End Set
        End Property

        <XmlAttribute("Fk_Professor")> _
        Public Property Fk_Professor() As Integer
            Get
                ' Typed as Integer even though the schema allows nulls in FK_Professor.
                Return GetColumnValue(Of Integer)(Columns.Fk_Professor)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Professor, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        Public Structure Columns
            ''' <summary>
            ''' A VB structure must declare an instance member; this field exists for that reason
            ''' alone.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_ProfessorGrupo As String = "PK_ProfessorGrupo"
            Public Shared Fk_Professor As String = "FK_Professor"
            ''' <summary>
            ''' Only way to refer to IdEnumGrupo here, as no property wraps it.
            ''' </summary>
            Public Shared IdEnumGrupo As String = "IdEnumGrupo"
        End Structure
#End Region
    End Class

End Namespace
