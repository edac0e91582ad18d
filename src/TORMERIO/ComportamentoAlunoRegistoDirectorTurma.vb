Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the R_ComportamentoAlunoRegistoDirectorTurma table;
    ''' it holds only the key, as nothing in this project reads its columns.
    ''' </summary>
    <Serializable()> _
    Public Class ComportamentoAlunoRegistoDirectorTurma
        Inherits ActiveRecord(Of ComportamentoAlunoRegistoDirectorTurma)

        ''' <summary>
        ''' Creates a blank record. SetSQLProps prepares the schema before SetDefaults and MarkNew
        ''' use it. MarkNew makes a later save insert a new row instead of updating an existing one.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the row with primary key keyID. The schema is set up first because loading needs
        ''' the table name and key column.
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
        ''' Builds the schema lazily, so it is available to shared callers without an instance and
        ''' without relying on a constructor having run.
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
            ' IsSchemaInitialized limits the build to the first call. Each constructor reaches
            ' this method again, and the check keeps those calls from rebuilding the schema.
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("R_ComportamentoAlunoRegistoDirectorTurma", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_ComportamentoAlunoRegistoDirectorTurma As New TableSchema.TableColumn(schema)
                colvarPk_ComportamentoAlunoRegistoDirectorTurma.ColumnName = "PK_ComportamentoAlunoRegistoDirectorTurma"
                colvarPk_ComportamentoAlunoRegistoDirectorTurma.DataType = DbType.Int32
                ' The key is generated by the database on insert, so new records leave it unset.
                colvarPk_ComportamentoAlunoRegistoDirectorTurma.AutoIncrement = True
                colvarPk_ComportamentoAlunoRegistoDirectorTurma.IsNullable = False
                colvarPk_ComportamentoAlunoRegistoDirectorTurma.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_ComportamentoAlunoRegistoDirectorTurma)

                ' Stores the schema for the class and registers it with the same provider, under
                ' the same table name, used when it was created. Both strings must stay in step
                ' with the constructor call above.
                BaseSchema = schema
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("R_ComportamentoAlunoRegistoDirectorTurma", schema)
            End If
        End Sub
#End Region

#Region "Props"
        <XmlAttribute("Pk_ComportamentoAlunoRegistoDirectorTurma")> _
        Public Property Pk_ComportamentoAlunoRegistoDirectorTurma() As Integer
            Get
                ' Goes through the name in Columns, which must match the ColumnName given in
                ' GetTableSchema for the lookup to reach this column.
                Return GetColumnValue(Of Integer)(Columns.Pk_ComportamentoAlunoRegistoDirectorTurma)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_ComportamentoAlunoRegistoDirectorTurma, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        Public Structure Columns
            Dim x As Int32
            ''' <summary>
            ''' The literal column name used by the property accessors. Changing it without changing
            ''' the schema column would break reads and writes of the key.
            ''' </summary>
            Public Shared Pk_ComportamentoAlunoRegistoDirectorTurma As String = "PK_ComportamentoAlunoRegistoDirectorTurma"
        End Structure
#End Region
    End Class

End Namespace
