Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the D_CoordenadorEscolas table;
    ''' it holds only the key, as nothing in this project reads its columns.
    ''' </summary>
    <Serializable()> _
    Public Class CoordenadorEscola
        Inherits ActiveRecord(Of CoordenadorEscola)

        ''' <summary>
        ''' Makes an unsaved record. The schema is built first because SetDefaults reads its column
        ''' list, and MarkNew makes a later Save insert a row instead of updating one.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the row whose PK_CoordenadorEscola equals keyID. LoadByKey builds its query from
        ''' the schema, so SetSQLProps must run before it.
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
        ''' Builds the schema the first time it is read, so callers can inspect the table before any
        ''' instance exists. Later reads return the shared BaseSchema.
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
            ' This guard makes the build happen once. Without it, every construction would rebuild
            ' the table definition and pass it to AddSchema again.
            If Not IsSchemaInitialized Then
                ' The provider name must match the one DB uses, so that records and DB queries go
                ' through the same provider.
                Dim schema As New TableSchema.Table("D_CoordenadorEscolas", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_CoordenadorEscola As New TableSchema.TableColumn(schema)
                colvarPk_CoordenadorEscola.ColumnName = "PK_CoordenadorEscola"
                colvarPk_CoordenadorEscola.DataType = DbType.Int32
                ' The key is marked AutoIncrement, so the database supplies it on insert and a
                ' record made with New() needs no key before saving.
                colvarPk_CoordenadorEscola.AutoIncrement = True
                colvarPk_CoordenadorEscola.IsNullable = False
                colvarPk_CoordenadorEscola.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_CoordenadorEscola)

                BaseSchema = schema
                ' The provider stores the schema under the same table name that the Table
                ' constructor received.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_CoordenadorEscolas", schema)
            End If
        End Sub
#End Region

#Region "Props"
        ''' <summary>
        ''' The property reads and writes the record's column store under the Columns name. XML
        ''' output uses the attribute name Pk_CoordenadorEscola, not the column's spelling.
        ''' </summary>
        <XmlAttribute("Pk_CoordenadorEscola")> _
        Public Property Pk_CoordenadorEscola() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_CoordenadorEscola)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_CoordenadorEscola, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance field. This field exists
            ''' only to meet that rule; the class reads only the shared name below.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_CoordenadorEscola As String = "PK_CoordenadorEscola"
        End Structure
#End Region
    End Class

End Namespace
