' Maps the C_LigacaoDisciplinaCodigoMisi table as a SubSonic ActiveRecord with an autoincrement
' key, two required integer links and a required floating-point code, and adds a typed collection
' of those records. Each constructor builds and registers the shared schema before it sets
' defaults or loads a row. Properties read and write values by the names in Columns, and the
' shared Insert and Update helpers save a filled instance under the current user's name. The
' collection's Filter trims the items it already holds against its Where conditions, in memory,
' without querying the database again.
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALEducacaoFormacaoAdultos
    ''' <summary>
    ''' Strongly-typed collection for the LigacaoDisciplinaCodigoMisi class.
    ''' </summary>
    <Serializable()> _
    Public Class LigacaoDisciplinaCodigoMisiCollection
        Inherits ActiveList(Of LigacaoDisciplinaCodigoMisi, LigacaoDisciplinaCodigoMisiCollection)
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Removes, in place, every item that fails any Equals condition in wheres, then returns
        ''' the same collection.
        ''' </summary>
        Public Function Filter() As LigacaoDisciplinaCodigoMisiCollection
            ' Walks backwards so that removing an item does not shift the indexes still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As LigacaoDisciplinaCodigoMisi = Me(i)
                For Each where As SubSonic.Where In wheres
                    Dim remove As Boolean = False
                    ' Looks up a property named by the condition's ColumnName, so that name must
                    ' match a record property; here each of the four column names equals its
                    ' property name.
                    Dim prop As Reflection.PropertyInfo = item.GetType.GetProperty(where.ColumnName)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        ' Only Equals conditions can remove an item; a condition with any other
                        ' comparison leaves the item in place.
                        Select Case where.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares both value and type, so a condition value
                                ' of another numeric type never matches. For example, Fk_Turma
                                ' holding 5 compared against a Long 5 is unequal and the item is
                                ' removed, while an Integer 5 keeps the item.
                                If Not Object.Equals(val, where.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' One failed condition is enough, so the remaining conditions for this
                        ' item are skipped.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the C_LigacaoDisciplinaCodigoMisi table.
    ''' </summary>
    <Serializable()> _
    Public Class LigacaoDisciplinaCodigoMisi
        Inherits ActiveRecord(Of LigacaoDisciplinaCodigoMisi)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record: defaults come from SetDefaults, and MarkNew makes the next
        ''' Save an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Skips SetDefaults; ForceDefaults runs only when useDatabaseDefaults is True.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub


        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Defaults are set before LoadByKey, so values loaded for the row with key keyID replace
        ''' them.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Runs first in every constructor so the schema exists before defaults are set or a row is
        ''' loaded.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema Accessor"

        ''' <summary>
        ''' Builds the schema lazily, so shared members work before any instance is created.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the four-column schema once per type, stores it in BaseSchema and registers it
        ''' with SubSonicProviderEFA under the table name.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("C_LigacaoDisciplinaCodigoMisi", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkLigacaoDisciplinaCodigoMisi As New TableSchema.TableColumn(schema)
                colvarPkLigacaoDisciplinaCodigoMisi.ColumnName = "Pk_LigacaoDisciplinaCodigoMisi"
                colvarPkLigacaoDisciplinaCodigoMisi.DataType = DbType.Int32
                colvarPkLigacaoDisciplinaCodigoMisi.MaxLength = 0
                colvarPkLigacaoDisciplinaCodigoMisi.AutoIncrement = True
                colvarPkLigacaoDisciplinaCodigoMisi.IsNullable = False
                colvarPkLigacaoDisciplinaCodigoMisi.IsPrimaryKey = True
                colvarPkLigacaoDisciplinaCodigoMisi.IsForeignKey = False
                colvarPkLigacaoDisciplinaCodigoMisi.IsReadOnly = False

                schema.Columns.Add(colvarPkLigacaoDisciplinaCodigoMisi)

                Dim colvarFkTurma As New TableSchema.TableColumn(schema)
                colvarFkTurma.ColumnName = "Fk_Turma"
                colvarFkTurma.DataType = DbType.Int32
                colvarFkTurma.MaxLength = 0
                colvarFkTurma.AutoIncrement = False
                ' Fk_Turma, Fk_Disciplina and CodigoMisi are all non-nullable, which matches
                ' properties that read plain Integer and Double values with no HasValue
                ' companions.
                colvarFkTurma.IsNullable = False
                colvarFkTurma.IsPrimaryKey = False
                colvarFkTurma.IsForeignKey = False
                colvarFkTurma.IsReadOnly = False

                schema.Columns.Add(colvarFkTurma)

                Dim colvarFkDisciplina As New TableSchema.TableColumn(schema)
                colvarFkDisciplina.ColumnName = "Fk_Disciplina"
                colvarFkDisciplina.DataType = DbType.Int32
                colvarFkDisciplina.MaxLength = 0
                colvarFkDisciplina.AutoIncrement = False
                colvarFkDisciplina.IsNullable = False
                colvarFkDisciplina.IsPrimaryKey = False
                colvarFkDisciplina.IsForeignKey = False
                colvarFkDisciplina.IsReadOnly = False

                schema.Columns.Add(colvarFkDisciplina)

                Dim colvarCodigoMisi As New TableSchema.TableColumn(schema)
                colvarCodigoMisi.ColumnName = "CodigoMisi"
                ' The code is stored as a floating-point Double, not as text or an integer.
                colvarCodigoMisi.DataType = DbType.Double
                colvarCodigoMisi.MaxLength = 0
                colvarCodigoMisi.AutoIncrement = False
                colvarCodigoMisi.IsNullable = False
                colvarCodigoMisi.IsPrimaryKey = False
                colvarCodigoMisi.IsForeignKey = False
                colvarCodigoMisi.IsReadOnly = False

                schema.Columns.Add(colvarCodigoMisi)

                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEFA").AddSchema("C_LigacaoDisciplinaCodigoMisi", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"

        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_LigacaoDisciplinaCodigoMisi")> _
        Public Property Pk_LigacaoDisciplinaCodigoMisi() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_LigacaoDisciplinaCodigoMisi)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_LigacaoDisciplinaCodigoMisi, value)
            End Set
        End Property


        <XmlAttribute("Fk_Turma")> _
        Public Property Fk_Turma() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Turma)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Turma, value)
            End Set
        End Property


        <XmlAttribute("Fk_Disciplina")> _
        Public Property Fk_Disciplina() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Disciplina)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Disciplina, value)
            End Set
        End Property


        <XmlAttribute("CodigoMisi")> _
        Public Property CodigoMisi() As Double
            Get
                Return GetColumnValue(Of Double)(Columns.CodigoMisi)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.CodigoMisi, value)
            End Set
        End Property


#End Region

#Region "PrimaryKey Methods"


#End Region

#Region "Foreign Keys"


#End Region

#Region "Columns Struct"

        Public Structure Columns
            Public x As Integer
            Public Shared Pk_LigacaoDisciplinaCodigoMisi As String = "Pk_LigacaoDisciplinaCodigoMisi"
            Public Shared Fk_Turma As String = "Fk_Turma"
            Public Shared Fk_Disciplina As String = "Fk_Disciplina"
            Public Shared CodigoMisi As String = "CodigoMisi"
        End Structure

#End Region

#Region "Shared Insert Helper"

        ''' <summary>
        ''' Inserts a row from the three values; the key comes from the autoincrement column.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Turma As Integer, ByVal varFk_Disciplina As Integer, ByVal varCodigoMisi As Double)
            Dim newRecord As New LigacaoDisciplinaCodigoMisi()

            newRecord.Fk_Turma = varFk_Turma
            newRecord.Fk_Disciplina = varFk_Disciplina
            newRecord.CodigoMisi = varCodigoMisi

            If HttpContext.Current IsNot Nothing Then
                newRecord.Save(HttpContext.Current.User.Identity.Name)
            Else
                newRecord.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Shared Update Helper"

        ''' <summary>
        ''' Writes all three values to the row with the given key. IsNew is cleared below so Save
        ''' updates that row rather than inserting a new one.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_LigacaoDisciplinaCodigoMisi As Integer, ByVal varFk_Turma As Integer, ByVal varFk_Disciplina As Integer, ByVal varCodigoMisi As Double)
            Dim newRecord As New LigacaoDisciplinaCodigoMisi()

            newRecord.Pk_LigacaoDisciplinaCodigoMisi = varPk_LigacaoDisciplinaCodigoMisi
            newRecord.Fk_Turma = varFk_Turma
            newRecord.Fk_Disciplina = varFk_Disciplina
            newRecord.CodigoMisi = varCodigoMisi

            newRecord.IsNew = False

            If HttpContext.Current IsNot Nothing Then
                newRecord.Save(HttpContext.Current.User.Identity.Name)
            Else
                newRecord.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' The positional accessors follow the Add order in GetTableSchema: key 0, Fk_Turma 1,
        ''' Fk_Disciplina 2 and CodigoMisi 3.
        ''' </summary>
        Public Shared ReadOnly Property Pk_LigacaoDisciplinaCodigoMisiColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property CodigoMisiColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

#End Region
    End Class
End Namespace
