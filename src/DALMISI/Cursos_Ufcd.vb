' Maps the Cursos_UFCD table of the dbo schema, reached through the SubSonicProviderMISI data
' provider, to a SubSonic ActiveRecord class and a matching list class. The table's eighteen
' columns are described once in a shared schema that is built lazily on first use and registered
' with the provider. Every typed property, column accessor and query reads that schema. Properties
' get and set values by column name through the base record, using the names held in the nested
' Columns structure. Shared Insert and Update methods fill a fresh record from arguments and save
' it under the current web or thread user's name, while the collection can filter its loaded items
' in memory against its where clauses.
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALMISI
''' <summary>
''' Strongly-typed collection for the Cursos_Ufcd class.
''' </summary>
<Serializable()> _
Public Class Cursos_UfcdCollection
    Inherits ActiveList(Of Cursos_Ufcd, Cursos_UfcdCollection)

    ''' <summary>
    ''' Filters the loaded items in place against the collection's where clauses and returns the
    ''' same instance, not a copy. An item is removed as soon as one Equals clause fails on it, so
    ''' the clauses combine as AND, and comparisons other than Equals never remove anything. For
    ''' example, a clause on column "UFCD" with value "ABC" reads the Ufcd property and keeps only
    ''' items whose Ufcd equals "ABC".
    ''' </summary>
    Public Function Filter() As Cursos_UfcdCollection
        ' Walks backwards so that removing the item at index i only shifts items that were already
        ' checked; a forward walk would skip the item after each removal.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim obj As Cursos_Ufcd = Me(i)
            ' Every clause is checked against the same item; with no where clauses the inner loop
            ' never runs and every item is kept.
            For Each whereClause As SubSonic.Where In Me.wheres
                Dim removeItem As Boolean = False
                ' Each where column name must match a public property of the item, apart from case, as
                ' GetProperty ignores case here.
                Dim pi As PropertyInfo = obj.GetType().GetProperty(whereClause.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                ' A write-only property is skipped, so its clause neither keeps nor removes the
                ' item.
                If pi.CanRead Then
                    ' Passing Nothing as the index argument reads a property that takes no
                    ' parameters.
                    Dim val As Object = pi.GetValue(obj, Nothing)

                    Select Case whereClause.Comparison
                        Case Comparison.Equals
                            ' The property value may be Nothing here; Object.Equals matches it
                            ' only with a Nothing parameter. A boxed Integer 5 is not equal to a
                            ' boxed Long 5, so the parameter type must match the property type.
                            If Object.Equals(val, whereClause.ParameterValue) = False Then removeItem = True
                    End Select
                    If removeItem Then
                        Me.Remove(obj)
                        ' Once the item is gone the remaining clauses are skipped, since a later
                        ' mismatching clause could otherwise call Remove again for an item no
                        ' longer in the list.
                        Exit For
                    End If
                End If
            Next
        Next
        Return Me
    End Function
End Class
''' <summary>
''' This is an ActiveRecord class which wraps the Cursos_UFCD table.
''' </summary>
<Serializable()> _
Public Class Cursos_Ufcd
    Inherits ActiveRecord(Of Cursos_Ufcd)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record: the schema is ensured first, the SetDefaults step runs, and the
    ''' record is marked new. Update below clears IsNew on a record made this way to save it as an
    ''' existing row instead.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With True, ForceDefaults runs in place of SetDefaults; with False, neither default step runs
    ''' here, unlike the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Shared by the parameterless and the loading constructors, so each runs the same SetDefaults
    ''' step before marking new or loading.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Unlike the constructors for new records, this one does not call MarkNew and leaves the
    ''' record's state to LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' The Columns structure holds the table column names to pass as columnName.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Only calls GetTableSchema, which builds the schema once; every constructor and the Schema
    ''' property go through here.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema on first access, so shared code such as CreateQuery and the column
    ''' accessors can use it before any record has been constructed.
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
    ''' Describes each column in table order, stores the result in BaseSchema, then registers it
    ''' with the provider under the table name. The order of the Columns.Add calls fixes the indexes
    ''' used by the column accessor properties below: PK_Curso_UFCD is 0 and PontosDeCredito is 17,
    ''' so inserting or reordering a column must be matched there.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("Cursos_UFCD", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkCursoUfcd As New TableSchema.TableColumn(schema)
            ' PK_Curso_UFCD is the auto-increment key, so Insert leaves it unset and only Update
            ' assigns it.
            colvarPkCursoUfcd.ColumnName = "PK_Curso_UFCD"
            colvarPkCursoUfcd.DataType = DbType.Int32
            colvarPkCursoUfcd.MaxLength = 0
            colvarPkCursoUfcd.AutoIncrement = True
            colvarPkCursoUfcd.IsNullable = False
            colvarPkCursoUfcd.IsPrimaryKey = True
            colvarPkCursoUfcd.IsForeignKey = False
            colvarPkCursoUfcd.IsReadOnly = False

            schema.Columns.Add(colvarPkCursoUfcd)

            Dim colvarCodigoUFCD As New TableSchema.TableColumn(schema)
            colvarCodigoUFCD.ColumnName = "CodigoUFCD"
            colvarCodigoUFCD.DataType = DbType.AnsiString
            ' String columns are AnsiString with a 255 character limit, except Sigla, which is
            ' limited to 50.
            colvarCodigoUFCD.MaxLength = 255
            colvarCodigoUFCD.AutoIncrement = False
            colvarCodigoUFCD.IsNullable = False
            colvarCodigoUFCD.IsPrimaryKey = False
            colvarCodigoUFCD.IsForeignKey = False
            colvarCodigoUFCD.IsReadOnly = False

            schema.Columns.Add(colvarCodigoUFCD)

            Dim colvarUfcd As New TableSchema.TableColumn(schema)
            colvarUfcd.ColumnName = "UFCD"
            colvarUfcd.DataType = DbType.AnsiString
            colvarUfcd.MaxLength = 255
            colvarUfcd.AutoIncrement = False
            colvarUfcd.IsNullable = False
            colvarUfcd.IsPrimaryKey = False
            colvarUfcd.IsForeignKey = False
            colvarUfcd.IsReadOnly = False

            schema.Columns.Add(colvarUfcd)

            Dim colvarCargaHorariaUnidade As New TableSchema.TableColumn(schema)
            colvarCargaHorariaUnidade.ColumnName = "CargaHorariaUnidade"
            colvarCargaHorariaUnidade.DataType = DbType.Double
            colvarCargaHorariaUnidade.MaxLength = 0
            colvarCargaHorariaUnidade.AutoIncrement = False
            colvarCargaHorariaUnidade.IsNullable = False
            colvarCargaHorariaUnidade.IsPrimaryKey = False
            colvarCargaHorariaUnidade.IsForeignKey = False
            colvarCargaHorariaUnidade.IsReadOnly = False
            ' DefaultSetting holds the database default expression as text: this column, Nivel and
            ' CargaHorariaArea default to zero, while CreatedOn and ModifiedOn default to
            ' getdate().
            colvarCargaHorariaUnidade.DefaultSetting = "((0))"

            schema.Columns.Add(colvarCargaHorariaUnidade)

            Dim colvarCodigoReferencia As New TableSchema.TableColumn(schema)
            colvarCodigoReferencia.ColumnName = "CodigoReferencia"
            colvarCodigoReferencia.DataType = DbType.AnsiString
            colvarCodigoReferencia.MaxLength = 255
            colvarCodigoReferencia.AutoIncrement = False
            colvarCodigoReferencia.IsNullable = False
            colvarCodigoReferencia.IsPrimaryKey = False
            colvarCodigoReferencia.IsForeignKey = False
            colvarCodigoReferencia.IsReadOnly = False

            schema.Columns.Add(colvarCodigoReferencia)

            Dim colvarCodigoArea As New TableSchema.TableColumn(schema)
            colvarCodigoArea.ColumnName = "CodigoArea"
            colvarCodigoArea.DataType = DbType.AnsiString
            colvarCodigoArea.MaxLength = 255
            colvarCodigoArea.AutoIncrement = False
            colvarCodigoArea.IsNullable = False
            colvarCodigoArea.IsPrimaryKey = False
            colvarCodigoArea.IsForeignKey = False
            colvarCodigoArea.IsReadOnly = False

            schema.Columns.Add(colvarCodigoArea)

            Dim colvarArea As New TableSchema.TableColumn(schema)
            colvarArea.ColumnName = "Area"
            colvarArea.DataType = DbType.AnsiString
            colvarArea.MaxLength = 255
            colvarArea.AutoIncrement = False
            colvarArea.IsNullable = False
            colvarArea.IsPrimaryKey = False
            colvarArea.IsForeignKey = False
            colvarArea.IsReadOnly = False

            schema.Columns.Add(colvarArea)

            Dim colvarReferencial As New TableSchema.TableColumn(schema)
            colvarReferencial.ColumnName = "Referencial"
            colvarReferencial.DataType = DbType.AnsiString
            colvarReferencial.MaxLength = 255
            colvarReferencial.AutoIncrement = False
            colvarReferencial.IsNullable = False
            colvarReferencial.IsPrimaryKey = False
            colvarReferencial.IsForeignKey = False
            colvarReferencial.IsReadOnly = False

            schema.Columns.Add(colvarReferencial)

            Dim colvarNivel As New TableSchema.TableColumn(schema)
            colvarNivel.ColumnName = "Nivel"
            colvarNivel.DataType = DbType.Int32
            colvarNivel.MaxLength = 0
            colvarNivel.AutoIncrement = False
            colvarNivel.IsNullable = False
            colvarNivel.IsPrimaryKey = False
            colvarNivel.IsForeignKey = False
            colvarNivel.IsReadOnly = False
            colvarNivel.DefaultSetting = "((0))"

            schema.Columns.Add(colvarNivel)

            Dim colvarCargaHorariaArea As New TableSchema.TableColumn(schema)
            colvarCargaHorariaArea.ColumnName = "CargaHorariaArea"
            colvarCargaHorariaArea.DataType = DbType.Double
            colvarCargaHorariaArea.MaxLength = 0
            colvarCargaHorariaArea.AutoIncrement = False
            colvarCargaHorariaArea.IsNullable = False
            colvarCargaHorariaArea.IsPrimaryKey = False
            colvarCargaHorariaArea.IsForeignKey = False
            colvarCargaHorariaArea.IsReadOnly = False
            colvarCargaHorariaArea.DefaultSetting = "((0))"

            schema.Columns.Add(colvarCargaHorariaArea)

            Dim colvarComponente As New TableSchema.TableColumn(schema)
            colvarComponente.ColumnName = "Componente"
            colvarComponente.DataType = DbType.AnsiString
            colvarComponente.MaxLength = 255
            colvarComponente.AutoIncrement = False
            colvarComponente.IsNullable = False
            colvarComponente.IsPrimaryKey = False
            colvarComponente.IsForeignKey = False
            colvarComponente.IsReadOnly = False

            schema.Columns.Add(colvarComponente)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = False
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            ' Although both date columns have a getdate() default, Insert and Update still assign
            ' them explicitly from their arguments.
            colvarCreatedOn.DefaultSetting = "(getdate())"

            schema.Columns.Add(colvarCreatedOn)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = False
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            colvarModifiedOn.DefaultSetting = "(getdate())"

            schema.Columns.Add(colvarModifiedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            ' CreatedBy and every column after it are nullable; all the columns before it are not.
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schema.Columns.Add(colvarModifiedBy)

            Dim colvarSigla As New TableSchema.TableColumn(schema)
            colvarSigla.ColumnName = "Sigla"
            colvarSigla.DataType = DbType.AnsiString
            colvarSigla.MaxLength = 50
            colvarSigla.AutoIncrement = False
            colvarSigla.IsNullable = True
            colvarSigla.IsPrimaryKey = False
            colvarSigla.IsForeignKey = False
            colvarSigla.IsReadOnly = False

            schema.Columns.Add(colvarSigla)

            Dim colvarUc As New TableSchema.TableColumn(schema)
            colvarUc.ColumnName = "Uc"
            ' The only Boolean column; because it is nullable, its property reports NULL as False.
            colvarUc.DataType = DbType.Boolean
            colvarUc.MaxLength = 0
            colvarUc.AutoIncrement = False
            colvarUc.IsNullable = True
            colvarUc.IsPrimaryKey = False
            colvarUc.IsForeignKey = False
            colvarUc.IsReadOnly = False

            schema.Columns.Add(colvarUc)

            Dim colvarPontosDeCredito As New TableSchema.TableColumn(schema)
            colvarPontosDeCredito.ColumnName = "PontosDeCredito"
            colvarPontosDeCredito.DataType = DbType.Double
            colvarPontosDeCredito.MaxLength = 0
            colvarPontosDeCredito.AutoIncrement = False
            colvarPontosDeCredito.IsNullable = True
            colvarPontosDeCredito.IsPrimaryKey = False
            colvarPontosDeCredito.IsForeignKey = False
            colvarPontosDeCredito.IsReadOnly = False

            schema.Columns.Add(colvarPontosDeCredito)


            ' The Schema property tests BaseSchema, so once it is set later accesses skip the
            ' rebuild.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderMISI").AddSchema("Cursos_UFCD", schema)

        End If
    End Sub
    ''' <summary>
    ''' Reading Schema builds it if needed, so a query can be created before any record exists.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' Every property reads and writes through the base record by the column name in Columns, and
    ''' is serialized as an XML attribute named like the property.
    ''' </summary>
    <XmlAttribute("Pk_Curso_Ufcd")> _
    Public Property [Pk_Curso_Ufcd]() As Integer
        Get
            ' The value is looked up by the Columns name, so renaming a table column means
            ' changing the Columns structure, not this property.
            Return GetColumnValue(Of Integer)(Columns.Pk_Curso_Ufcd)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Curso_Ufcd, value)
        End Set
    End Property

    <XmlAttribute("CodigoUFCD")> _
    Public Property [CodigoUFCD]() As String
        Get
            Return GetColumnValue(Of [String])(Columns.CodigoUFCD)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoUFCD, value)
        End Set
    End Property

    <XmlAttribute("Ufcd")> _
    Public Property [Ufcd]() As String
        Get
            Return GetColumnValue(Of [String])(Columns.Ufcd)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Ufcd, value)
        End Set
    End Property

    <XmlAttribute("CargaHorariaUnidade")> _
    Public Property [CargaHorariaUnidade]() As Double
        Get
            Return GetColumnValue(Of [Double])(Columns.CargaHorariaUnidade)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.CargaHorariaUnidade, value)
        End Set
    End Property

    <XmlAttribute("CodigoReferencia")> _
    Public Property [CodigoReferencia]() As String
        Get
            Return GetColumnValue(Of [String])(Columns.CodigoReferencia)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoReferencia, value)
        End Set
    End Property

    <XmlAttribute("CodigoArea")> _
    Public Property [CodigoArea]() As String
        Get
            Return GetColumnValue(Of [String])(Columns.CodigoArea)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoArea, value)
        End Set
    End Property

    <XmlAttribute("Area")> _
    Public Property [Area]() As String
        Get
            Return GetColumnValue(Of [String])(Columns.Area)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Area, value)
        End Set
    End Property

    <XmlAttribute("Referencial")> _
    Public Property [Referencial]() As String
        Get
            Return GetColumnValue(Of [String])(Columns.Referencial)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Referencial, value)
        End Set
    End Property

    <XmlAttribute("Nivel")> _
    Public Property [Nivel]() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Nivel)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Nivel, value)
        End Set
    End Property

    <XmlAttribute("CargaHorariaArea")> _
    Public Property [CargaHorariaArea]() As Double
        Get
            Return GetColumnValue(Of [Double])(Columns.CargaHorariaArea)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.CargaHorariaArea, value)
        End Set
    End Property

    <XmlAttribute("Componente")> _
    Public Property [Componente]() As String
        Get
            Return GetColumnValue(Of [String])(Columns.Componente)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Componente, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property [CreatedOn]() As DateTime
        Get
            Return GetColumnValue(Of [DateTime])(Columns.CreatedOn)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property [ModifiedOn]() As DateTime
        Get
            Return GetColumnValue(Of [DateTime])(Columns.ModifiedOn)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property [CreatedBy]() As String
        Get
            Return GetColumnValue(Of [String])(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property [ModifiedBy]() As String
        Get
            Return GetColumnValue(Of [String])(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("Sigla")> _
    Public Property [Sigla]() As String
        Get
            Return GetColumnValue(Of [String])(Columns.Sigla)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sigla, value)
        End Set
    End Property

    <XmlAttribute("Uc")> _
    Public Property [Uc]() As [Boolean]
        Get
            ' Uc is nullable, so it is read as Nullable(Of Boolean) and NULL is reported as False;
            ' through this property a NULL row cannot be told apart from a stored False.
            Dim tmp = GetColumnValue(Of [Nullable](Of [Boolean]))(Columns.Uc)
            If (Not tmp.HasValue) Then
                Return False
            Else
                Return tmp.Value
            End If
        End Get
        Set(ByVal value As [Boolean])
            ' Always stores a non-null value, so this property cannot set the column back to NULL.
            SetColumnValue(Columns.Uc, value)
        End Set
    End Property

    <XmlAttribute("PontosDeCredito")> _
    Public Property [PontosDeCredito]() As Double
        Get
            ' NULL is reported as 0, the same as a stored 0.
            Dim tmp = GetColumnValue(Of [Nullable](Of [Double]))(Columns.PontosDeCredito)
            If (Not tmp.HasValue) Then
                Return 0
            Else
                Return tmp.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.PontosDeCredito, value)
        End Set
    End Property

#End Region

#Region "Factory Methods"

    ''' <summary>
    ''' Creates and saves a new row from the given values. The key is left to the database, and Uc
    ''' and PontosDeCredito are not parameters, so they keep whatever the parameterless constructor
    ''' left in them.
    ''' </summary>
    Public Shared Sub Insert(ByVal varCodigoUFCD As String, ByVal varUfcd As String, ByVal varCargaHorariaUnidade As Double, ByVal varCodigoReferencia As String, ByVal varCodigoArea As String, ByVal varArea As String, ByVal varReferencial As String, ByVal varNivel As Integer, ByVal varCargaHorariaArea As Double, ByVal varComponente As String, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String, ByVal varSigla As String)
        Dim item As New Cursos_Ufcd()

        item.CodigoUFCD = varCodigoUFCD

        item.Ufcd = varUfcd

        item.CargaHorariaUnidade = varCargaHorariaUnidade

        item.CodigoReferencia = varCodigoReferencia

        item.CodigoArea = varCodigoArea

        item.Area = varArea

        item.Referencial = varReferencial

        item.Nivel = varNivel

        item.CargaHorariaArea = varCargaHorariaArea

        item.Componente = varComponente

        item.CreatedOn = varCreatedOn

        item.ModifiedOn = varModifiedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedBy = varModifiedBy

        item.Sigla = varSigla

        ' Outside a web request HttpContext.Current is Nothing, so the thread principal's name is
        ' passed to Save instead of the web user's.
        If System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Saves an existing row without loading it first: the record is built from the arguments
    ''' alone, with the key identifying the row. Uc and PontosDeCredito are not parameters here
    ''' either.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Curso_Ufcd As Integer, ByVal varCodigoUFCD As String, ByVal varUfcd As String, ByVal varCargaHorariaUnidade As Double, ByVal varCodigoReferencia As String, ByVal varCodigoArea As String, ByVal varArea As String, ByVal varReferencial As String, ByVal varNivel As Integer, ByVal varCargaHorariaArea As Double, ByVal varComponente As String, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String, ByVal varSigla As String)
        Dim item As New Cursos_Ufcd()

        item.Pk_Curso_Ufcd = varPk_Curso_Ufcd

        item.CodigoUFCD = varCodigoUFCD

        item.Ufcd = varUfcd

        item.CargaHorariaUnidade = varCargaHorariaUnidade

        item.CodigoReferencia = varCodigoReferencia

        item.CodigoArea = varCodigoArea

        item.Area = varArea

        item.Referencial = varReferencial

        item.Nivel = varNivel

        item.CargaHorariaArea = varCargaHorariaArea

        item.Componente = varComponente

        item.CreatedOn = varCreatedOn

        item.ModifiedOn = varModifiedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedBy = varModifiedBy

        item.Sigla = varSigla

        ' Clears the new flag set by the constructor, so Save treats the record as an existing row
        ' identified by Pk_Curso_Ufcd rather than inserting it.
        item.IsNew = False

        ' Same choice of user name as in Insert: the web user inside a request, the thread
        ' principal otherwise.
        If System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each accessor returns a column by position, so its index must match the order of the
    ''' Columns.Add calls in GetTableSchema; reading Schema also builds the schema on first use.
    ''' </summary>
    Public Shared ReadOnly Property Pk_Curso_UfcdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoUFCDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property UfcdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property CargaHorariaUnidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoReferenciaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoAreaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property AreaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ReferencialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property NivelColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property CargaHorariaAreaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ComponenteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property SiglaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property UcColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property PontosDeCreditoColumn() As TableSchema.TableColumn
        Get
            ' Index 17 is the last column added, PontosDeCredito; a new column would take index
            ' 18.
            Return Schema.Columns(17)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the table's column names for GetColumnValue, SetColumnValue and queries. Most equal
    ''' the property name, but two differ in case: Pk_Curso_Ufcd maps to "PK_Curso_UFCD" and Ufcd
    ''' maps to "UFCD". The case-insensitive property lookup in the collection's Filter still finds
    ''' those properties.
    ''' </summary>
    Public Structure Columns

        Public x As Integer
        ''' <summary>
        ''' Each value must match the ColumnName string set for that column in GetTableSchema.
        ''' </summary>
        Public Shared [Pk_Curso_Ufcd] As String = "PK_Curso_UFCD"
        Public Shared [CodigoUFCD] As String = "CodigoUFCD"
        Public Shared [Ufcd] As String = "UFCD"
        Public Shared [CargaHorariaUnidade] As String = "CargaHorariaUnidade"
        Public Shared [CodigoReferencia] As String = "CodigoReferencia"
        Public Shared [CodigoArea] As String = "CodigoArea"
        Public Shared [Area] As String = "Area"
        Public Shared [Referencial] As String = "Referencial"
        Public Shared [Nivel] As String = "Nivel"
        Public Shared [CargaHorariaArea] As String = "CargaHorariaArea"
        Public Shared [Componente] As String = "Componente"
        Public Shared [CreatedOn] As String = "CreatedOn"
        Public Shared [ModifiedOn] As String = "ModifiedOn"
        Public Shared [CreatedBy] As String = "CreatedBy"
        Public Shared [ModifiedBy] As String = "ModifiedBy"
        Public Shared [Sigla] As String = "Sigla"
        Public Shared [Uc] As String = "Uc"
        Public Shared [PontosDeCredito] As String = "PontosDeCredito"

    End Structure

#End Region
End Class
End Namespace
