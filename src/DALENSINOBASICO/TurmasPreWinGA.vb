' Maps the M_TurmasPreWinGA table onto a SubSonic ActiveRecord so its rows can be loaded, queried,
' inserted and updated. Each row pairs a Ciclo number with an Old_Id_Turma and a New_Id_Turma
' value. The table schema is built once per type in GetTableSchema and kept in the shared
' BaseSchema. Every constructor, the Schema property and CreateQuery go through SetSQLProps, so
' the schema exists before any column is read or written. Typed properties read and write through
' the column-name strings in the Columns structure, and the shared Insert and Update helpers fill
' a fresh instance and save it under the current user's name.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Controller class for M_TurmasPreWinGA
    ''' </summary>
    <System.Serializable()> _
    Public Class TurmasPreWinGA
        Inherits ActiveRecord(Of TurmasPreWinGA)

        ''' <summary>
        ''' Constructs a new instance of the <see cref=" TurmasPreWinGA" />class.
        ''' </summary>
        Public Sub New()
            ' SetSQLProps comes first because the defaults and column accessors that follow need
            ' the shared schema to exist.
            SetSQLProps()
            InitSetDefaults()
            ' MarkNew flags the instance as unsaved, so a later Save inserts a row instead of
            ' updating one.
            MarkNew()
        End Sub

        ''' <summary>
        ''' Initializes a new instance of the <see  cref="TurmasPreWinGA" />class.
        ''' </summary>
        ''' <param name="useDatabaseDefaults">If <c>true</c>, [use database defaults].</param>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' Unlike the parameterless constructor, this one skips SetDefaults; it applies
            ' defaults only through ForceDefaults, and only when useDatabaseDefaults is True.
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Sets the defaults from the database.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Initializes a new instance of the <see cref=" TurmasPreWinGA" /> class.
        ''' </summary>
        ''' <param name="keyID">The key ID.</param>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            ' LoadByKey fills the columns from the row whose primary key equals keyID.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Initializes a new instance of the <see cref=" TurmasPreWinGA" /> class.
        ''' </summary>
        ''' <param name="columnName">Name of the column.</param>
        ''' <param name="columnValue">The column value.</param>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            ' LoadByParam fills the columns from the row whose columnName column equals
            ' columnValue.
            LoadByParam(columnName, columnValue)
        End Sub

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Builds the schema on first access, so reading Schema before any instance is
                ' created still returns a table.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' The guard keeps the schema from being rebuilt and registered again with the provider
            ' each time an instance is constructed.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("M_TurmasPreWinGA", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkTurmasPreWinGA As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkTurmasPreWinGA.ColumnName = "PK_TurmasPreWinGA"
                colvarPkTurmasPreWinGA.DataType = DbType.Int32
                colvarPkTurmasPreWinGA.MaxLength = 0
                ' The key is generated by the database, which is why Insert never sets it.
                colvarPkTurmasPreWinGA.AutoIncrement = True
                colvarPkTurmasPreWinGA.IsNullable = False
                colvarPkTurmasPreWinGA.IsPrimaryKey = True
                colvarPkTurmasPreWinGA.IsForeignKey = False
                colvarPkTurmasPreWinGA.IsReadOnly = False

                ' Columns are added in the order the ...Column properties index them, from
                ' position 0 for the key to 3 for New_Id_Turma, so reordering these blocks would
                ' make those properties return the wrong column.
                schema.Columns.Add(colvarPkTurmasPreWinGA)

                Dim colvarCiclo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCiclo.ColumnName = "Ciclo"
                colvarCiclo.DataType = DbType.Int32
                colvarCiclo.MaxLength = 0
                colvarCiclo.AutoIncrement = False
                colvarCiclo.IsNullable = False
                colvarCiclo.IsPrimaryKey = False
                colvarCiclo.IsForeignKey = False
                colvarCiclo.IsReadOnly = False

                schema.Columns.Add(colvarCiclo)

                Dim colvarOldIdTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarOldIdTurma.ColumnName = "Old_Id_Turma"
                colvarOldIdTurma.DataType = DbType.Int32
                colvarOldIdTurma.MaxLength = 0
                colvarOldIdTurma.AutoIncrement = False
                colvarOldIdTurma.IsNullable = False
                colvarOldIdTurma.IsPrimaryKey = False
                colvarOldIdTurma.IsForeignKey = False
                colvarOldIdTurma.IsReadOnly = False

                schema.Columns.Add(colvarOldIdTurma)

                Dim colvarNewIdTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNewIdTurma.ColumnName = "New_Id_Turma"
                colvarNewIdTurma.DataType = DbType.Int32
                colvarNewIdTurma.MaxLength = 0
                colvarNewIdTurma.AutoIncrement = False
                colvarNewIdTurma.IsNullable = False
                colvarNewIdTurma.IsPrimaryKey = False
                colvarNewIdTurma.IsForeignKey = False
                colvarNewIdTurma.IsReadOnly = False

                schema.Columns.Add(colvarNewIdTurma)

                ' Schema checks BaseSchema, and registering the table under its name with the
                ' provider lets queries by that name resolve to these columns.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_TurmasPreWinGA", schema)
            End If
        End Sub
        Public Shared Function CreateQuery() As [Query]
            Return New [Query](Schema)
        End Function

        <XmlAttribute("Pk_TurmasPreWinGA")> _
        Public Property Pk_TurmasPreWinGA() As Integer
            Get
                ' The key comes from Columns and is spelled "PK_TurmasPreWinGA", with casing that
                ' differs from the property name.
                Return GetColumnValue(Of [Int32])(Columns.Pk_TurmasPreWinGA)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_TurmasPreWinGA, value)
            End Set
        End Property

        <XmlAttribute("Ciclo")> _
        Public Property Ciclo() As Integer
            Get
                Return GetColumnValue(Of [Int32])(Columns.Ciclo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Ciclo, value)
            End Set
        End Property

        <XmlAttribute("Old_Id_Turma")> _
        Public Property Old_Id_Turma() As Integer
            Get
                Return GetColumnValue(Of [Int32])(Columns.Old_Id_Turma)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Old_Id_Turma, value)
            End Set
        End Property

        <XmlAttribute("New_Id_Turma")> _
        Public Property New_Id_Turma() As Integer
            Get
                Return GetColumnValue(Of [Int32])(Columns.New_Id_Turma)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.New_Id_Turma, value)
            End Set
        End Property

        ''' <summary>
        ''' Builds a new record from the three values and saves it as an insert, leaving the key for
        ''' the database to assign.
        ''' </summary>
        Public Shared Sub Insert(ByVal varCiclo As Integer, ByVal varOld_Id_Turma As Integer, ByVal varNew_Id_Turma As Integer)
            Dim item As New TurmasPreWinGA()

            item.Ciclo = varCiclo

            item.Old_Id_Turma = varOld_Id_Turma

            item.New_Id_Turma = varNew_Id_Turma

            ' Outside a web request there is no HttpContext, so the save is attributed to the
            ' thread's principal instead of the web user.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites all three data columns of the row with the given key without reading that row
        ''' first.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_TurmasPreWinGA As Integer, ByVal varCiclo As Integer, ByVal varOld_Id_Turma As Integer, ByVal varNew_Id_Turma As Integer)
            Dim item As New TurmasPreWinGA()

            item.Pk_TurmasPreWinGA = varPk_TurmasPreWinGA

            item.Ciclo = varCiclo

            item.Old_Id_Turma = varOld_Id_Turma

            item.New_Id_Turma = varNew_Id_Turma

            ' The constructor marked the item as new, so clearing IsNew makes Save update the
            ' existing row rather than insert a copy.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        Public Shared ReadOnly Property Pk_TurmasPreWinGAColumn() As TableSchema.TableColumn
            Get
                ' Position 0 matches the first column added in GetTableSchema.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property CicloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Old_Id_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property New_Id_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, and this field
            ''' meets that rule; the shared strings below are the column names the property
            ''' accessors pass to GetColumnValue and SetColumnValue.
            ''' </summary>
            Dim x As Integer

            Public Shared Pk_TurmasPreWinGA As String = "PK_TurmasPreWinGA"

            Public Shared Ciclo As String = "Ciclo"

            Public Shared Old_Id_Turma As String = "Old_Id_Turma"

            Public Shared New_Id_Turma As String = "New_Id_Turma"

        End Structure

    End Class

End Namespace
