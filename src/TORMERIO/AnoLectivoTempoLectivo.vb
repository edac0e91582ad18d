Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the D_AnoLectivoTempoLectivo table;
    ''' it holds only the key, as nothing in this project reads its columns.
    ''' </summary>
    <Serializable()> _
    Public Class AnoLectivoTempoLectivo
        Inherits ActiveRecord(Of AnoLectivoTempoLectivo)

        ''' <summary>
        ''' Creates a blank record. SetSQLProps runs first so the table schema exists before
        ''' SetDefaults and MarkNew use it. MarkNew flags the record so that saving it inserts a new
        ''' row rather than updating one.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID. The schema is prepared first because the
        ''' load needs the table and its key column.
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
        ''' Builds the schema on first access, so shared callers can read it without creating a
        ''' record.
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
            ' The build runs only once per table, even though every constructor calls it through
            ' SetSQLProps.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("D_AnoLectivoTempoLectivo", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_AnoLectivoTempoLectivo As New TableSchema.TableColumn(schema)
                colvarPk_AnoLectivoTempoLectivo.ColumnName = "PK_AnoLectivoTempoLectivo"
                colvarPk_AnoLectivoTempoLectivo.DataType = DbType.Int32
                ' The database assigns this key on insert, so a new record does not need to set
                ' it.
                colvarPk_AnoLectivoTempoLectivo.AutoIncrement = True
                colvarPk_AnoLectivoTempoLectivo.IsNullable = False
                colvarPk_AnoLectivoTempoLectivo.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_AnoLectivoTempoLectivo)

                ' Keeps the schema for this class and registers it under the table name with the
                ' same provider used to create the table. The provider name here must match the
                ' one passed to TableSchema.Table above.
                BaseSchema = schema
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_AnoLectivoTempoLectivo", schema)
            End If
        End Sub
#End Region

#Region "Props"
        <XmlAttribute("Pk_AnoLectivoTempoLectivo")> _
        Public Property Pk_AnoLectivoTempoLectivo() As Integer
            Get
                ' Columns supplies the column name, which must equal the ColumnName set in
                ' GetTableSchema for the value to be found.
                Return GetColumnValue(Of Integer)(Columns.Pk_AnoLectivoTempoLectivo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_AnoLectivoTempoLectivo, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        Public Structure Columns
            Dim x As Int32
            ''' <summary>
            ''' Database column name shared by the property getter and setter.
            ''' </summary>
            Public Shared Pk_AnoLectivoTempoLectivo As String = "PK_AnoLectivoTempoLectivo"
        End Structure
#End Region
    End Class

End Namespace
