Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the H_HorarioModulos table;
    ''' it holds only the key, as nothing in this project reads its columns.
    ''' </summary>
    <Serializable()> _
    Public Class HorarioModulo
        Inherits ActiveRecord(Of HorarioModulo)

        ''' <summary>
        ''' A new HorarioModulo is marked new so that Save inserts it. The schema is set up first
        ''' because SetDefaults depends on it.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the row with PK_HorarioModulos equal to keyID, after the schema that LoadByKey
        ''' queries through has been set up.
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
        ''' Builds the table definition on first use and returns the shared BaseSchema afterwards.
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
            ' Only the first build runs. Later calls find the schema initialized and leave
            ' BaseSchema and the provider untouched.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("H_HorarioModulos", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_HorarioModulos As New TableSchema.TableColumn(schema)
                ' The key column ends in "Modulos" while the class is HorarioModulo. The property
                ' and the Columns entry follow the column's spelling, so that spelling must be
                ' kept.
                colvarPk_HorarioModulos.ColumnName = "PK_HorarioModulos"
                colvarPk_HorarioModulos.DataType = DbType.Int32
                ' AutoIncrement: the database assigns the key when the record is inserted.
                colvarPk_HorarioModulos.AutoIncrement = True
                colvarPk_HorarioModulos.IsNullable = False
                colvarPk_HorarioModulos.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_HorarioModulos)

                BaseSchema = schema
                ' Registered under H_HorarioModulos with the same provider name used by DB.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("H_HorarioModulos", schema)
            End If
        End Sub
#End Region

#Region "Props"
        ''' <summary>
        ''' Integer access to the key, stored and read through the column store under the name from
        ''' Columns.
        ''' </summary>
        <XmlAttribute("Pk_HorarioModulos")> _
        Public Property Pk_HorarioModulos() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_HorarioModulos)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_HorarioModulos, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        Public Structure Columns
            ''' <summary>
            ''' This instance field exists because a Visual Basic structure must have one. The
            ''' shared name below is what the class reads.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_HorarioModulos As String = "PK_HorarioModulos"
        End Structure
#End Region
    End Class

End Namespace
