' Maps the dbo.M_Habilitacao table to an active-record class built on SubSonic, and adds a
' collection type that can filter its items in memory. Every constructor first makes sure the
' table schema exists, builds it once and registers it with the "SubSonicProviderEnsinoBasico"
' provider, and only then applies defaults or loads a row. Typed properties read and write the
' record's column values by the names held in the Columns structure, and each nullable column also
' gets a HasValue flag. The shared Insert and Update methods fill a fresh record and save it under
' the current user's name.
Imports SubSonic
Imports System.Reflection
Imports System.Xml.Serialization


Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Serializable record for one M_Habilitacao row. The XmlAttribute properties serialize as
    ''' attributes, while the HasValue flags are XmlIgnore, so a null Paf is written to XML as 0 and
    ''' a null date as 1900-01-01.
    ''' </summary>
    <Serializable> _
  Public Class Habilitacao
      Inherits ActiveRecord(Of Habilitacao)


#Region " .ctors and Default Settings "

      ''' <summary>
      ''' Builds a new, unsaved record. Schema setup runs before SetDefaults because the defaults
      ''' are applied per column and need the column list to exist; MarkNew makes a later Save
      ''' insert rather than update.
      ''' </summary>
      Public Sub New()
          SetSQLProps()
          InitSetDefaults()
          MarkNew()
      End Sub

      ''' <summary>
      ''' When useDatabaseDefaults is False, this constructor applies no defaults at all, not even
      ''' SetDefaults, so every column starts unset; when True, ForceDefaults is used in place of
      ''' SetDefaults.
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
      ''' Loads an existing row by primary key value through LoadByKey; schema and defaults are set
      ''' first so the load has columns to fill.
      ''' </summary>
      Public Sub New(ByVal keyID As Object)
          SetSQLProps()
          InitSetDefaults()
          LoadByKey(keyID)
      End Sub

      ''' <summary>
      ''' Loads a row where columnName equals columnValue through LoadByParam; the name should be
      ''' one of the Columns strings so it matches a schema column.
      ''' </summary>
      Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
          SetSQLProps()
          InitSetDefaults()
          LoadByParam(columnName, columnValue)
      End Sub

#End Region

#Region " Schema and Query Accessors  "

      ''' <summary>
      ''' Every instance constructor calls this before touching column values, so the first
      ''' constructed record triggers schema creation.
      ''' </summary>
      Protected Shared Sub SetSQLProps()
          GetTableSchema()
      End Sub

      ''' <summary>
      ''' Lazily builds the schema when BaseSchema is still Nothing, so shared callers such as
      ''' CreateQuery and the column accessors work even before any record has been constructed.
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
          ' Guarded so the column list is built and registered only once; later calls do nothing.
          If Not IsSchemaInitialized Then
              'Schema declaration
              Dim schema As TableSchema.Table = New TableSchema.Table("M_Habilitacao", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
              schema.Columns = New TableSchema.TableColumnCollection()
              schema.SchemaName = "dbo"
              'columns
              Dim colvarPk_Habilitacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
              colvarPk_Habilitacao.ColumnName = "PK_Habilitacao"
              colvarPk_Habilitacao.DataType = DbType.Int32
              colvarPk_Habilitacao.MaxLength = 0
              ' Marked auto-increment, which is why Insert never sets Pk_Habilitacao and leaves
              ' the key to the database.
              colvarPk_Habilitacao.AutoIncrement = True
              colvarPk_Habilitacao.IsNullable = False
              colvarPk_Habilitacao.IsPrimaryKey = True
              colvarPk_Habilitacao.IsForeignKey = False
              colvarPk_Habilitacao.IsReadOnly = False
              schema.Columns.Add(colvarPk_Habilitacao)

              Dim colvarPaf As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
              colvarPaf.ColumnName = "PAF"
              colvarPaf.DataType = DbType.Double
              colvarPaf.MaxLength = 0
              colvarPaf.AutoIncrement = False
              colvarPaf.IsNullable = True
              colvarPaf.IsPrimaryKey = False
              colvarPaf.IsForeignKey = False
              colvarPaf.IsReadOnly = False
              schema.Columns.Add(colvarPaf)

              Dim colvarEct As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
              colvarEct.ColumnName = "ECT"
              colvarEct.DataType = DbType.Double
              colvarEct.MaxLength = 0
              colvarEct.AutoIncrement = False
              colvarEct.IsNullable = True
              colvarEct.IsPrimaryKey = False
              colvarEct.IsForeignKey = False
              colvarEct.IsReadOnly = False
              schema.Columns.Add(colvarEct)

              Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
              colvarCreatedOn.ColumnName = "CreatedOn"
              colvarCreatedOn.DataType = DbType.DateTime
              colvarCreatedOn.MaxLength = 0
              colvarCreatedOn.AutoIncrement = False
              colvarCreatedOn.IsNullable = True
              colvarCreatedOn.IsPrimaryKey = False
              colvarCreatedOn.IsForeignKey = False
              colvarCreatedOn.IsReadOnly = False
              schema.Columns.Add(colvarCreatedOn)

              Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
              colvarCreatedBy.ColumnName = "CreatedBy"
              colvarCreatedBy.DataType = DbType.AnsiString
              ' CreatedBy and ModifiedBy are 50-character AnsiString columns, so user names longer
              ' than that cannot be stored as given.
              colvarCreatedBy.MaxLength = 50
              colvarCreatedBy.AutoIncrement = False
              colvarCreatedBy.IsNullable = True
              colvarCreatedBy.IsPrimaryKey = False
              colvarCreatedBy.IsForeignKey = False
              colvarCreatedBy.IsReadOnly = False
              schema.Columns.Add(colvarCreatedBy)

              Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
              colvarModifiedOn.ColumnName = "ModifiedOn"
              colvarModifiedOn.DataType = DbType.DateTime
              colvarModifiedOn.MaxLength = 0
              colvarModifiedOn.AutoIncrement = False
              colvarModifiedOn.IsNullable = True
              colvarModifiedOn.IsPrimaryKey = False
              colvarModifiedOn.IsForeignKey = False
              colvarModifiedOn.IsReadOnly = False
              schema.Columns.Add(colvarModifiedOn)

              Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
              colvarModifiedBy.ColumnName = "ModifiedBy"
              colvarModifiedBy.DataType = DbType.AnsiString
              colvarModifiedBy.MaxLength = 50
              colvarModifiedBy.AutoIncrement = False
              colvarModifiedBy.IsNullable = True
              colvarModifiedBy.IsPrimaryKey = False
              colvarModifiedBy.IsForeignKey = False
              colvarModifiedBy.IsReadOnly = False
              schema.Columns.Add(colvarModifiedBy)

              Dim colvarDataConclusao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
              colvarDataConclusao.ColumnName = "DataConclusao"
              colvarDataConclusao.DataType = DbType.DateTime
              colvarDataConclusao.MaxLength = 0
              colvarDataConclusao.AutoIncrement = False
              colvarDataConclusao.IsNullable = True
              colvarDataConclusao.IsPrimaryKey = False
              colvarDataConclusao.IsForeignKey = False
              colvarDataConclusao.IsReadOnly = False
              schema.Columns.Add(colvarDataConclusao)

              Dim colvarFk_Aluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
              colvarFk_Aluno.ColumnName = "FK_Aluno"
              colvarFk_Aluno.DataType = DbType.Int32
              colvarFk_Aluno.MaxLength = 0
              colvarFk_Aluno.AutoIncrement = False
              colvarFk_Aluno.IsNullable = True
              colvarFk_Aluno.IsPrimaryKey = False
              colvarFk_Aluno.IsForeignKey = False
              colvarFk_Aluno.IsReadOnly = False
              schema.Columns.Add(colvarFk_Aluno)

              Dim colvarFk_Curso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
              colvarFk_Curso.ColumnName = "FK_Curso"
              colvarFk_Curso.DataType = DbType.Int32
              colvarFk_Curso.MaxLength = 0
              colvarFk_Curso.AutoIncrement = False
              colvarFk_Curso.IsNullable = True
              colvarFk_Curso.IsPrimaryKey = False
              colvarFk_Curso.IsForeignKey = False
              colvarFk_Curso.IsReadOnly = False
              schema.Columns.Add(colvarFk_Curso)

              ' BaseSchema is assigned before the provider registration, so the Schema property
              ' returns the finished table even if registration is what fails.
              BaseSchema = schema
              'add this schema to the provider
              'so we can query it later
              DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_Habilitacao", schema)
          End If
      End Sub

#End Region

#Region " Query Accessor "

      ''' <summary>
      ''' Returns a query bound to this table; going through Schema guarantees the schema exists
      ''' before the query is built.
      ''' </summary>
      Public Shared Function CreateQuery() As Query
          Return New Query(Schema)
      End Function

#End Region

#Region " Properties "

      <XmlAttribute("Pk_Habilitacao")> _
      Public Property Pk_Habilitacao() As Integer
          Get
              ' The key is non-nullable, so it is read as a plain Integer with no null fallback.
              Return GetColumnValue(Of Integer)(Columns.Pk_Habilitacao)
          End Get
          Set(ByVal value As Integer)
              SetColumnValue(Columns.Pk_Habilitacao, value)
          End Set
      End Property

      <XmlAttribute("Paf")> _
      Public Property Paf() As Double
          Get
              ' A null PAF reads as 0, so a caller cannot tell an unset value from a real zero
              ' without checking PafHasValue.
              If Not GetColumnValue(Of Nullable(Of Double))(Columns.Paf) Is Nothing Then
                  Return GetColumnValue(Of Nullable(Of Double))(Columns.Paf)
              Else
                  Return 0
              End If
          End Get
          Set(ByVal value As Double)
              SetColumnValue(Columns.Paf, value)
          End Set
      End Property

      <XmlIgnore()> _
      Public Property PafHasValue() As Boolean
          Get
              Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Paf) Is Nothing
          End Get
          Set(ByVal value As Boolean)
          ' Setting the flag to False clears the column to null; setting it to True only fills a
          ' null column with 0 and leaves an existing value alone. For example, PAF = 12.5 with
          ' True stays 12.5, PAF null with True becomes 0, and either with False becomes null.
          Dim bolHasValue As Boolean = Not GetColumnValue(Of Nullable(Of Double))(Columns.Paf) Is Nothing
          If Not value Then
              SetColumnValue(Columns.Paf, Nothing)
          ElseIf value And Not bolHasValue Then
              SetColumnValue(Columns.Paf, 0)
          End If
      End Set
      End Property

      <XmlAttribute("Ect")> _
      Public Property Ect() As Double
          Get
              ' Same rule as Paf: a null ECT reads as 0, and EctHasValue is the only way to see
              ' the null.
              If Not GetColumnValue(Of Nullable(Of Double))(Columns.Ect) Is Nothing Then
                  Return GetColumnValue(Of Nullable(Of Double))(Columns.Ect)
              Else
                  Return 0
              End If
          End Get
          Set(ByVal value As Double)
              SetColumnValue(Columns.Ect, value)
          End Set
      End Property

      <XmlIgnore()> _
      Public Property EctHasValue() As Boolean
          Get
              Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Ect) Is Nothing
          End Get
          Set(ByVal value As Boolean)
          ' Same three cases as PafHasValue: False nulls the column, True on a null column writes
          ' 0, True on a filled column changes nothing.
          Dim bolHasValue As Boolean = Not GetColumnValue(Of Nullable(Of Double))(Columns.Ect) Is Nothing
          If Not value Then
              SetColumnValue(Columns.Ect, Nothing)
          ElseIf value And Not bolHasValue Then
              SetColumnValue(Columns.Ect, 0)
          End If
      End Set
      End Property

      <XmlAttribute("CreatedOn")> _
      Public Property CreatedOn() As DateTime
          Get
              ' A null CreatedOn reads as 1 January 1900, a fixed placeholder date rather than an
              ' error or DateTime.MinValue.
              If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                  Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
              Else
                  Return New DateTime(1900, 1, 1)
              End If
          End Get
          Set(ByVal value As DateTime)
              SetColumnValue(Columns.CreatedOn, value)
          End Set
      End Property

      <XmlIgnore()> _
      Public Property CreatedOnHasValue() As Boolean
          Get
              Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
          End Get
          Set(ByVal value As Boolean)
          ' False clears CreatedOn; True on a null column stores the same 1900-01-01 placeholder
          ' the getter returns, so the read value does not change but the column is no longer
          ' null.
          Dim CreatedOnVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
          If Not value Then
              SetColumnValue(Columns.CreatedOn, Nothing)
          ElseIf value And CreatedOnVal Is Nothing Then
              SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
          End If
      End Set
      End Property

      <XmlAttribute("CreatedBy")> _
      Public Property CreatedBy() As String
          Get
              ' String columns need no HasValue flag because a null reads straight back as
              ' Nothing.
              Return GetColumnValue(Of String)(Columns.CreatedBy)
          End Get
          Set(ByVal value As String)
              SetColumnValue(Columns.CreatedBy, value)
          End Set
      End Property

      <XmlAttribute("ModifiedOn")> _
      Public Property ModifiedOn() As DateTime
          Get
              ' Same placeholder rule as CreatedOn: a null ModifiedOn reads as 1900-01-01.
              If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                  Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
              Else
                  Return New DateTime(1900, 1, 1)
              End If
          End Get
          Set(ByVal value As DateTime)
              SetColumnValue(Columns.ModifiedOn, value)
          End Set
      End Property

      <XmlIgnore()> _
      Public Property ModifiedOnHasValue() As Boolean
          Get
              Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
          End Get
          Set(ByVal value As Boolean)
          ' Mirrors CreatedOnHasValue: False nulls the column, True fills a null column with
          ' 1900-01-01 and leaves an existing date as it is.
          Dim ModifiedOnVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
          If Not value Then
              SetColumnValue(Columns.ModifiedOn, Nothing)
          ElseIf value And ModifiedOnVal Is Nothing Then
              SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
          End If
      End Set
      End Property

      <XmlAttribute("ModifiedBy")> _
      Public Property ModifiedBy() As String
          Get
              Return GetColumnValue(Of String)(Columns.ModifiedBy)
          End Get
          Set(ByVal value As String)
              SetColumnValue(Columns.ModifiedBy, value)
          End Set
      End Property

      <XmlAttribute("DataConclusao")> _
      Public Property DataConclusao() As DateTime
          Get
              ' A null DataConclusao also reads as the 1900-01-01 placeholder, so code comparing
              ' dates should check DataConclusaoHasValue first.
              If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConclusao) Is Nothing Then
                  Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConclusao)
              Else
                  Return New DateTime(1900, 1, 1)
              End If
          End Get
          Set(ByVal value As DateTime)
              SetColumnValue(Columns.DataConclusao, value)
          End Set
      End Property

      <XmlIgnore()> _
      Public Property DataConclusaoHasValue() As Boolean
          Get
              Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConclusao) Is Nothing
          End Get
          Set(ByVal value As Boolean)
          ' Same rule as the other date flags: False nulls the column, True writes 1900-01-01 only
          ' when it is null.
          Dim DataConclusaoVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConclusao)
          If Not value Then
              SetColumnValue(Columns.DataConclusao, Nothing)
          ElseIf value And DataConclusaoVal Is Nothing Then
              SetColumnValue(Columns.DataConclusao, New DateTime(1900, 1, 1))
          End If
      End Set
      End Property

      <XmlAttribute("Fk_Aluno")> _
      Public Property Fk_Aluno() As Integer
          Get
              If Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno) Is Nothing Then
                  Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
              Else
                  ' Returning Nothing from an Integer property yields 0, so a null FK_Aluno reads
                  ' as 0, the same as a stored 0.
                  Return Nothing
              End If
          End Get
          Set(ByVal value As Integer)
              SetColumnValue(Columns.Fk_Aluno, value)
          End Set
      End Property

      <XmlIgnore()> _
      Public Property Fk_AlunoHasValue() As Boolean
          Get
              Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno) Is Nothing
          End Get
          Set(ByVal value As Boolean)
          ' False clears FK_Aluno to null; True on a null column writes 0, so the column then
          ' holds a real 0 rather than null.
          Dim Fk_AlunoVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
          If Not value Then
              SetColumnValue(Columns.Fk_Aluno, Nothing)
          ElseIf value And Fk_AlunoVal Is Nothing Then
              SetColumnValue(Columns.Fk_Aluno, 0)
          End If
      End Set
      End Property

      <XmlAttribute("Fk_Curso")> _
      Public Property Fk_Curso() As Integer
          Get
              If Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curso) Is Nothing Then
                  Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curso)
              Else
                  ' As with Fk_Aluno, Nothing becomes 0 for an Integer, so a null FK_Curso reads
                  ' as 0.
                  Return Nothing
              End If
          End Get
          Set(ByVal value As Integer)
              SetColumnValue(Columns.Fk_Curso, value)
          End Set
      End Property

      <XmlIgnore()> _
      Public Property Fk_CursoHasValue() As Boolean
          Get
              Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curso) Is Nothing
          End Get
          Set(ByVal value As Boolean)
          ' Same rule as Fk_AlunoHasValue: False nulls FK_Curso, True on a null column writes 0.
          Dim Fk_CursoVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curso)
          If Not value Then
              SetColumnValue(Columns.Fk_Curso, Nothing)
          ElseIf value And Fk_CursoVal Is Nothing Then
              SetColumnValue(Columns.Fk_Curso, 0)
          End If
      End Set
      End Property

#End Region

#Region " Shared Methods "

      ''' <summary>
      ''' Creates and saves a new row from plain values. Because every property setter is given a
      ''' non-nullable value, none of the nullable columns can be stored as null this way; the key
      ''' is left to the database.
      ''' </summary>
      Public Shared Sub Insert(ByVal varPaf As Double, ByVal varEct As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDataConclusao As DateTime, ByVal varFk_Aluno As Integer, ByVal varFk_Curso As Integer)
          Dim item As New Habilitacao()

          item.Paf = varPaf
          item.Ect = varEct
          item.CreatedOn = varCreatedOn
          item.CreatedBy = varCreatedBy
          item.ModifiedOn = varModifiedOn
          item.ModifiedBy = varModifiedBy
          item.DataConclusao = varDataConclusao
          item.Fk_Aluno = varFk_Aluno
          item.Fk_Curso = varFk_Curso

          ' The user name passed to Save comes from the web request when an HttpContext exists,
          ' and from the thread's principal otherwise, such as in a batch or desktop process.
          If System.Web.HttpContext.Current IsNot Nothing Then
              item.Save(System.Web.HttpContext.Current.User.Identity.Name)
          Else
              item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
          End If
      End Sub

      ''' <summary>
      ''' Overwrites the row with key varPk_Habilitacao. Every column is written, so any value a
      ''' caller does not mean to change must still be passed in with its current value, and
      ''' nullable columns receive non-null values.
      ''' </summary>
      Public Shared Sub Update(ByVal varPk_Habilitacao As Integer, ByVal varPaf As Double, ByVal varEct As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDataConclusao As DateTime, ByVal varFk_Aluno As Integer, ByVal varFk_Curso As Integer)
          Dim item As New Habilitacao()

          item.Pk_Habilitacao = varPk_Habilitacao
          item.Paf = varPaf
          item.Ect = varEct
          item.CreatedOn = varCreatedOn
          item.CreatedBy = varCreatedBy
          item.ModifiedOn = varModifiedOn
          item.ModifiedBy = varModifiedBy
          item.DataConclusao = varDataConclusao
          item.Fk_Aluno = varFk_Aluno
          item.Fk_Curso = varFk_Curso
          ' The constructor marked the item as new; clearing IsNew here makes Save update the
          ' existing row instead of inserting a duplicate.
          item.IsNew = False

          If System.Web.HttpContext.Current IsNot Nothing Then
              item.Save(System.Web.HttpContext.Current.User.Identity.Name)
          Else
              item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
          End If
      End Sub

#End Region

#Region " Columns Struct "

      Public Shared ReadOnly Property Pk_HabilitacaoColumn() As TableSchema.TableColumn
          Get
              ' Columns are fetched by position, so these indexes, 0 through 9, rely on the Add
              ' order in GetTableSchema; reordering those Adds would make these accessors return
              ' the wrong columns.
              Return Schema.Columns(0)
          End Get
      End Property

      Public Shared ReadOnly Property PafColumn() As TableSchema.TableColumn
          Get
              Return Schema.Columns(1)
          End Get
      End Property

      Public Shared ReadOnly Property EctColumn() As TableSchema.TableColumn
          Get
              Return Schema.Columns(2)
          End Get
      End Property

      Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
          Get
              Return Schema.Columns(3)
          End Get
      End Property

      Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
          Get
              Return Schema.Columns(4)
          End Get
      End Property

      Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
          Get
              Return Schema.Columns(5)
          End Get
      End Property

      Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
          Get
              Return Schema.Columns(6)
          End Get
      End Property

      Public Shared ReadOnly Property DataConclusaoColumn() As TableSchema.TableColumn
          Get
              Return Schema.Columns(7)
          End Get
      End Property

      Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
          Get
              Return Schema.Columns(8)
          End Get
      End Property

      Public Shared ReadOnly Property Fk_CursoColumn() As TableSchema.TableColumn
          Get
              Return Schema.Columns(9)
          End Get
      End Property

      ''' <summary>
      ''' These shared strings are the exact column names given to the schema, and the typed
      ''' properties use them as keys for GetColumnValue and SetColumnValue. They are mutable shared
      ''' fields, not constants, so assigning to one changes lookups for every record.
      ''' </summary>
      Public Structure Columns
          Public x As Integer
          Public Shared Pk_Habilitacao As String = "PK_Habilitacao"
          Public Shared Paf As String = "PAF"
          Public Shared Ect As String = "ECT"
          Public Shared CreatedOn As String = "CreatedOn"
          Public Shared CreatedBy As String = "CreatedBy"
          Public Shared ModifiedOn As String = "ModifiedOn"
          Public Shared ModifiedBy As String = "ModifiedBy"
          Public Shared DataConclusao As String = "DataConclusao"
          Public Shared Fk_Aluno As String = "FK_Aluno"
          Public Shared Fk_Curso As String = "FK_Curso"
      End Structure

#End Region

    End Class

    ''' <summary>
    ''' The list's item type is HabilitacoesProfij, and Filter below works on whatever public
    ''' properties that type exposes.
    ''' </summary>
    <Serializable> _
  Public Class HabilitacoesProfijCollection
        Inherits ActiveList(Of HabilitacoesProfij, HabilitacoesProfijCollection)

        ''' <summary>
        ''' Removes in place every item that fails any of the list's wheres, so the result is the
        ''' logical AND of all conditions.
        ''' </summary>
        Public Function Filter() As HabilitacoesProfijCollection
            ' Walks from the last index down to 0 so removing an item does not shift the positions
            ' of items still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As HabilitacoesProfij = Me(i)
                For Each filterWhere As [Where] In wheres
                    ' Reset for each where, so a where that does not match decides only for
                    ' itself.
                    Dim remove As Boolean = False
                    ' The where's ColumnName is looked up as a property name on the item's runtime
                    ' type, ignoring case, so it must match a public property name apart from case.
                    Dim p As PropertyInfo = item.GetType.GetProperty(filterWhere.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    ' Write-only properties are skipped, and such a where never removes anything.
                    If p.CanRead Then
                        Dim value As Object = p.GetValue(item, Nothing)
                        ' Only Equals comparisons are evaluated; a where with any other comparison
                        ' leaves the item in the list.
                        Select Case filterWhere.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares the boxed types as well as the values, so
                                ' a parameter of Long 7 does not equal a property holding Integer
                                ' 7, and that item is removed.
                                If Not Object.Equals(value, filterWhere.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' Once an item is removed, the remaining wheres are skipped so the same
                        ' item is not removed again.
                        Exit For
                    End If
                Next
            Next
            ' Returns the same list instance it changed, not a filtered copy, so callers holding
            ' the list see the removals too.
            Return Me
        End Function

    End Class

End Namespace
