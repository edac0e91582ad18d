Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the M_RoteiroSybenia table;
    ''' it holds only the key, as nothing in this project reads its columns.
    ''' </summary>
    <Serializable()> _
    Public Class M_RoteiroMoitum
        Inherits ActiveRecord(Of M_RoteiroMoitum)

        ''' <summary>
        ''' Creates an unsaved M_RoteiroMoitum. The schema is set first so SetDefaults can use it,
        ''' and MarkNew makes Save insert a row.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the row whose PK_RoteiroSybenia equals keyID, after the schema has been set up.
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
        ''' Builds the table definition the first time it is read and returns the shared BaseSchema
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
            ' Guarded so the schema is built and handed to the provider only once per type.
            If Not IsSchemaInitialized Then
                ' The class name differs from the table it maps. The Table constructor, AddSchema
                ' and the key all use M_RoteiroSybenia.
                Dim schema As New TableSchema.Table("M_RoteiroSybenia", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_RoteiroSybenia As New TableSchema.TableColumn(schema)
                colvarPk_RoteiroSybenia.ColumnName = "PK_RoteiroSybenia"
                colvarPk_RoteiroSybenia.DataType = DbType.Int32
                ' AutoIncrement: the database supplies the key value when a new record is
                ' inserted.
                colvarPk_RoteiroSybenia.AutoIncrement = True
                colvarPk_RoteiroSybenia.IsNullable = False
                colvarPk_RoteiroSybenia.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_RoteiroSybenia)

                BaseSchema = schema
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("M_RoteiroSybenia", schema)
            End If
        End Sub
#End Region

#Region "Props"
        ''' <summary>
        ''' The key property is named after the column, not the class. It reads and writes through
        ''' the column store using Columns.Pk_RoteiroSybenia.
        ''' </summary>
        <XmlAttribute("Pk_RoteiroSybenia")> _
        Public Property Pk_RoteiroSybenia() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_RoteiroSybenia)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_RoteiroSybenia, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        Public Structure Columns
            ''' <summary>
            ''' Present because a Visual Basic structure must declare an instance field. The class
            ''' reads only the shared name below.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_RoteiroSybenia As String = "PK_RoteiroSybenia"
        End Structure
#End Region
    End Class

End Namespace
