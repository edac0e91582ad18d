' Maps one database table to typed .NET objects for an ActiveRecord-style data layer. A record's
' table schema is built lazily once per type and registered with the named data provider. Every
' typed property then reads or writes a column value by the name held in the nested Columns
' structure. The shared Insert and Update helpers fill a fresh record from arguments and save it
' under the current user's name. Each collection class can filter its already-loaded rows in
' memory against its own Equals where clauses, using reflection on property names. Schema setup
' must run before any column lookup, which is why every constructor calls SetSQLProps first.
#Region "Option And Imports"
Option Strict On
Option Explicit On
Option Infer Off

Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports InovarMais.Core
Imports ServiceStack.OrmLite
Imports ServiceStack.Text

#End Region

Namespace LorroTix.DALPESSOAL
<Serializable()>
Public Class PessoalMaterialEscolaCollection
    Inherits ActiveList(Of PessoalMaterialEscola, PessoalMaterialEscolaCollection)

    ''' <summary>
    ''' Filters the loaded rows in place rather than querying again, and returns the same collection
    ''' instance, now possibly smaller. Only where clauses with Comparison.Equals are tested. A
    ''' clause with any other comparison never removes a row, so such clauses are in effect ignored
    ''' here.
    ''' </summary>
    Public Function Filter() As PessoalMaterialEscolaCollection
        ' The loop walks from the last index down because removing a row shifts only the rows
        ' after it. With three rows, removing index 2 and then index 1 leaves index 0 where the
        ' loop next expects it.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim pessoalMaterialEscola As PessoalMaterialEscola = Me(i)
            For Each wc As Where In Me.wheres
                ' Despite its name, found is True when the row fails a clause, meaning it should
                ' be dropped. It is reset for every clause.
                Dim found As Boolean = False
                ' The lookup is by .NET property name and ignores case. A where on
                ' "PK_PessoalMaterialEscola" matches the Pk_PessoalMaterialEscola property.
                Dim pi As System.Reflection.PropertyInfo = pessoalMaterialEscola.GetType().GetProperty(wc.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                ' The where's ColumnName must name a public property of the record; there is no
                ' guard for a name with no matching property.
                If pi.CanRead Then
                    ' The value comes from the typed property, not from the raw column. For a null
                    ' FK_Pessoal the property gives 0, so a where of Equals 0 keeps rows whose
                    ' column is null as well as rows holding 0.
                    Dim value As Object = pi.GetValue(pessoalMaterialEscola, Nothing)
                    Select Case wc.Comparison
                        Case Comparison.Equals
                            ' Object.Equals on boxed values also compares their types. A Long 5
                            ' parameter against the Integer 5 property value counts as a mismatch
                            ' and removes the row.
                            If Not Object.Equals(value, wc.ParameterValue) Then
                                found = True
                            End If
                    End Select
                End If
                If found Then
                    ' One failing clause is enough to drop the row, so all clauses are combined
                    ' with AND.
                    Me.Remove(pessoalMaterialEscola)
                    ' Stops testing the other clauses for a row that is already removed.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

<Serializable()>
Partial Public Class PessoalMaterialEscola
    Inherits ActiveRecord(Of PessoalMaterialEscola)

    ''' <summary>
    ''' Builds a new, unsaved record: schema first, then default column values, then marked new so
    ''' Save will insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With False, SetDefaults is skipped. With True, ForceDefaults applies the database defaults
    ''' instead. In both cases the record is still marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Wraps SetDefaults so that the constructors which load a row share the same default step.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by its primary key value. Defaults are applied first and are then
    ''' overwritten by whatever the load returns.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row whose named column equals columnValue. The name should be one of the Columns
    ''' strings so that it matches the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Only delegates to GetTableSchema, whose initialization guard makes repeated calls from every
    ''' constructor cheap.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Lazily builds the schema on first access, so shared members such as CreateQuery and the
    ''' typed column properties work before any instance exists.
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
    ''' Builds the table definition once per type, guarded by IsSchemaInitialized. The order of the
    ''' Columns.Add calls fixes the indexes used by the typed column properties (0 to 12), so
    ''' reordering or inserting a column here shifts them.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("PessoalMaterialEscola", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkPessoalMaterialEscola As New TableSchema.TableColumn(schema)
            ' Identity primary key: AutoIncrement means the database assigns it on insert, so
            ' Insert never sets it.
            colvarPkPessoalMaterialEscola.ColumnName = "PK_PessoalMaterialEscola"
            colvarPkPessoalMaterialEscola.DataType = DbType.Int32
            colvarPkPessoalMaterialEscola.MaxLength = 0
            colvarPkPessoalMaterialEscola.AutoIncrement = True
            colvarPkPessoalMaterialEscola.IsNullable = False
            colvarPkPessoalMaterialEscola.IsPrimaryKey = True
            colvarPkPessoalMaterialEscola.IsForeignKey = False
            colvarPkPessoalMaterialEscola.IsReadOnly = False
            schema.Columns.Add(colvarPkPessoalMaterialEscola)

            ' Nullable column, which the Fk_Pessoal property reads as 0 when it is null.
            Dim colvarFkPessoal As New TableSchema.TableColumn(schema)
            colvarFkPessoal.ColumnName = "FK_Pessoal"
            colvarFkPessoal.DataType = DbType.Int32
            colvarFkPessoal.MaxLength = 0
            colvarFkPessoal.AutoIncrement = False
            colvarFkPessoal.IsNullable = True
            colvarFkPessoal.IsPrimaryKey = False
            colvarFkPessoal.IsForeignKey = False
            colvarFkPessoal.IsReadOnly = False
            schema.Columns.Add(colvarFkPessoal)

            Dim colvarAnoLetivoCivil As New TableSchema.TableColumn(schema)
            colvarAnoLetivoCivil.ColumnName = "AnoLetivoCivil"
            ' AnsiString maps to non-Unicode text; MaxLength 50 is the declared column size.
            colvarAnoLetivoCivil.DataType = DbType.AnsiString
            colvarAnoLetivoCivil.MaxLength = 50
            colvarAnoLetivoCivil.AutoIncrement = False
            colvarAnoLetivoCivil.IsNullable = True
            colvarAnoLetivoCivil.IsPrimaryKey = False
            colvarAnoLetivoCivil.IsForeignKey = False
            colvarAnoLetivoCivil.IsReadOnly = False
            schema.Columns.Add(colvarAnoLetivoCivil)

            Dim colvarTipoRegisto As New TableSchema.TableColumn(schema)
            colvarTipoRegisto.ColumnName = "TipoRegisto"
            colvarTipoRegisto.DataType = DbType.AnsiString
            colvarTipoRegisto.MaxLength = 50
            colvarTipoRegisto.AutoIncrement = False
            colvarTipoRegisto.IsNullable = True
            colvarTipoRegisto.IsPrimaryKey = False
            colvarTipoRegisto.IsForeignKey = False
            colvarTipoRegisto.IsReadOnly = False
            schema.Columns.Add(colvarTipoRegisto)

            Dim colvarBeneficiaMaterial As New TableSchema.TableColumn(schema)
            colvarBeneficiaMaterial.ColumnName = "BeneficiaMaterial"
            ' Nullable integer, read as 0 when null and paired with the BeneficiaMaterialHasValue
            ' flag.
            colvarBeneficiaMaterial.DataType = DbType.Int32
            colvarBeneficiaMaterial.MaxLength = 0
            colvarBeneficiaMaterial.AutoIncrement = False
            colvarBeneficiaMaterial.IsNullable = True
            colvarBeneficiaMaterial.IsPrimaryKey = False
            colvarBeneficiaMaterial.IsForeignKey = False
            colvarBeneficiaMaterial.IsReadOnly = False
            schema.Columns.Add(colvarBeneficiaMaterial)

            Dim colvarDiaRecebeuMaterial As New TableSchema.TableColumn(schema)
            colvarDiaRecebeuMaterial.ColumnName = "DiaRecebeuMaterial"
            colvarDiaRecebeuMaterial.DataType = DbType.DateTime
            colvarDiaRecebeuMaterial.MaxLength = 0
            colvarDiaRecebeuMaterial.AutoIncrement = False
            colvarDiaRecebeuMaterial.IsNullable = True
            colvarDiaRecebeuMaterial.IsPrimaryKey = False
            colvarDiaRecebeuMaterial.IsForeignKey = False
            colvarDiaRecebeuMaterial.IsReadOnly = False
            schema.Columns.Add(colvarDiaRecebeuMaterial)

            Dim colvarDiaDevolveuMaterial As New TableSchema.TableColumn(schema)
            colvarDiaDevolveuMaterial.ColumnName = "DiaDevolveuMaterial"
            colvarDiaDevolveuMaterial.DataType = DbType.DateTime
            colvarDiaDevolveuMaterial.MaxLength = 0
            colvarDiaDevolveuMaterial.AutoIncrement = False
            colvarDiaDevolveuMaterial.IsNullable = True
            colvarDiaDevolveuMaterial.IsPrimaryKey = False
            colvarDiaDevolveuMaterial.IsForeignKey = False
            colvarDiaDevolveuMaterial.IsReadOnly = False
            schema.Columns.Add(colvarDiaDevolveuMaterial)

            ' The audit columns from here on are plain nullable fields. This schema does not fill
            ' them automatically; callers supply them, as Insert and Update do.
            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schema.Columns.Add(colvarDeletedBy)

            ' BaseSchema is set before the provider registration, so the Schema property sees a
            ' non-null value from this point.
            BaseSchema = schema
            ' Add this table to the database
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("PessoalMaterialEscola", schema)
        End If
    End Sub
    ''' <summary>
    ''' Starts a query against this table; reading Schema ensures the table definition exists first.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#Region "Props"
    ''' <summary>
    ''' The XML attribute name follows the property name, not the column name
    ''' "PK_PessoalMaterialEscola", so serialized XML and the database spell it differently.
    ''' </summary>
    <XmlAttribute("Pk_PessoalMaterialEscola")>
    Public Property Pk_PessoalMaterialEscola As Integer
        Get
            ' Read as a non-nullable Integer, matching the column's IsNullable = False.
            Return GetColumnValue(Of Integer)(Columns.Pk_PessoalMaterialEscola)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_PessoalMaterialEscola, value)
        End Set
    End Property

    <XmlAttribute("Fk_Pessoal")>
    Public Property Fk_Pessoal As Integer
        Get
            ' Nullable storage exposed as a plain Integer: null reads as 0. Use Fk_PessoalHasValue
            ' to tell a null from a stored 0.
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            If Not ret.HasValue Then
                Return 0
            End If
            Return ret.Value
        End Get
        Set(ByVal value As Integer)
            ' Assigning through this property always stores a number, even 0, and never null.
            ' Clearing the column needs Fk_PessoalHasValue = False.
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this derived flag out of serialized XML, since it only describes the
    ''' Fk_Pessoal column.
    ''' </summary>
    <XmlIgnore>
    Public Property Fk_PessoalHasValue As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Pessoal).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim dlValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            ' False clears the column to null. True stores 0 only when the column is currently
            ' null, so an existing value such as 42 is kept.
            If (Not value) Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf value And dlValue Is Nothing Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End Set
    End Property


    <XmlAttribute("AnoLetivoCivil")>
    Public Property AnoLetivoCivil As String
        Get
            ' Strings need no null substitute: a null column reads as Nothing.
            Return GetColumnValue(Of String)(Columns.AnoLetivoCivil)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AnoLetivoCivil, value)
        End Set
    End Property

    <XmlAttribute("TipoRegisto")>
    Public Property TipoRegisto As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoRegisto)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TipoRegisto, value)
        End Set
    End Property

    <XmlAttribute("BeneficiaMaterial")>
    Public Property BeneficiaMaterial As Integer
        Get
            ' Same pattern as Fk_Pessoal: null reads as 0, and BeneficiaMaterialHasValue tells
            ' whether a value is really stored.
            Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.BeneficiaMaterial)
            If Not ret.HasValue Then
                Return 0
            End If
            Return ret.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.BeneficiaMaterial, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property BeneficiaMaterialHasValue As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.BeneficiaMaterial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim dlValue As Integer? = GetColumnValue(Of Integer?)(Columns.BeneficiaMaterial)
            ' False clears the column to null. True stores 0 only if the column is currently null,
            ' so an existing value is preserved.
            If (Not value) Then
                SetColumnValue(Columns.BeneficiaMaterial, Nothing)
            ElseIf value And dlValue Is Nothing Then
                SetColumnValue(Columns.BeneficiaMaterial, 0)
            End If
        End Set
    End Property


    <XmlAttribute("DiaRecebeuMaterial")>
    Public Property DiaRecebeuMaterial As DateTime
        Get
            ' A null date reads as 1900-01-01 because DateTime cannot be Nothing. Callers
            ' comparing dates should check DiaRecebeuMaterialHasValue rather than trust this
            ' sentinel.
            Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.DiaRecebeuMaterial)
            If Not ret.HasValue Then
                Return New DateTime(1900, 1, 1)
            End If
            Return ret.Value
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DiaRecebeuMaterial, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property DiaRecebeuMaterialHasValue As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.DiaRecebeuMaterial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim dlValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DiaRecebeuMaterial)
            If (Not value) Then
                SetColumnValue(Columns.DiaRecebeuMaterial, Nothing)
            ElseIf value And dlValue Is Nothing Then
                ' Setting the flag True on a null column stores the 1900-01-01 sentinel itself.
                ' After that the getter returns the same date, but the flag now reads True.
                SetColumnValue(Columns.DiaRecebeuMaterial, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property


    <XmlAttribute("DiaDevolveuMaterial")>
    Public Property DiaDevolveuMaterial As DateTime
        Get
            ' Null reads as 1900-01-01. With DiaDevolveuMaterial null the getter returns
            ' 1900-01-01 and DiaDevolveuMaterialHasValue returns False.
            Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.DiaDevolveuMaterial)
            If Not ret.HasValue Then
                Return New DateTime(1900, 1, 1)
            End If
            Return ret.Value
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DiaDevolveuMaterial, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property DiaDevolveuMaterialHasValue As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.DiaDevolveuMaterial).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim dlValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DiaDevolveuMaterial)
            ' False nulls the column. True writes 1900-01-01 only when the column is null, leaving
            ' a real date untouched.
            If (Not value) Then
                SetColumnValue(Columns.DiaDevolveuMaterial, Nothing)
            ElseIf value And dlValue Is Nothing Then
                SetColumnValue(Columns.DiaDevolveuMaterial, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property


    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn As DateTime
        Get
            ' Same null-to-1900-01-01 mapping; a record whose creation time was never set reports
            ' that date.
            Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not ret.HasValue Then
                Return New DateTime(1900, 1, 1)
            End If
            Return ret.Value
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property CreatedOnHasValue As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim dlValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            ' False clears the value. True stores the sentinel only when the column is currently
            ' empty.
            If (Not value) Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And dlValue Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property


    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn As DateTime
        Get
            ' Same sentinel rule: an unset modification time reads as 1900-01-01.
            Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not ret.HasValue Then
                Return New DateTime(1900, 1, 1)
            End If
            Return ret.Value
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property ModifiedOnHasValue As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim dlValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            ' False clears the value. True only fills an empty column with 1900-01-01.
            If (Not value) Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And dlValue Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property


    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("DeletedOn")>
    Public Property DeletedOn As DateTime
        Get
            ' A null DeletedOn reads as 1900-01-01, so code that checks for deleted rows should
            ' use DeletedOnHasValue, not this getter.
            Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not ret.HasValue Then
                Return New DateTime(1900, 1, 1)
            End If
            Return ret.Value
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore>
    Public Property DeletedOnHasValue As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim dlValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            ' False clears the value, which turns DeletedOnHasValue back to False. True only fills
            ' an empty column with 1900-01-01.
            If (Not value) Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And dlValue Is Nothing Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property


    <XmlAttribute("DeletedBy")>
    Public Property DeletedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Every parameter is non-nullable, so every nullable column gets a concrete value. Passing 0
    ''' or 1900-01-01 stores those values, not null. The primary key is left for the database to
    ''' assign.
    ''' </summary>
    Public Shared Sub Insert(varFk_Pessoal As Integer, varAnoLetivoCivil As String, varTipoRegisto As String, varBeneficiaMaterial As Integer, varDiaRecebeuMaterial As DateTime, varDiaDevolveuMaterial As DateTime, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        Dim newRecord As New PessoalMaterialEscola()

        newRecord.Fk_Pessoal = varFk_Pessoal
        newRecord.AnoLetivoCivil = varAnoLetivoCivil
        newRecord.TipoRegisto = varTipoRegisto
        newRecord.BeneficiaMaterial = varBeneficiaMaterial
        newRecord.DiaRecebeuMaterial = varDiaRecebeuMaterial
        newRecord.DiaDevolveuMaterial = varDiaDevolveuMaterial
        newRecord.CreatedOn = varCreatedOn
        newRecord.CreatedBy = varCreatedBy
        newRecord.ModifiedOn = varModifiedOn
        newRecord.ModifiedBy = varModifiedBy
        newRecord.DeletedOn = varDeletedOn
        newRecord.DeletedBy = varDeletedBy

        ' Saves under the web request's user name when running inside a request, and otherwise
        ' under the current thread principal's name.
        If HttpContext.Current IsNot Nothing Then
            newRecord.Save(HttpContext.Current.User.Identity.Name)
        Else
            newRecord.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds a new in-memory record instead of loading the row, then sets the key and every column
    ''' from the arguments. Every stored column is overwritten, including the audit fields. A value
    ''' not passed explicitly, such as a null date, becomes 0 or 1900-01-01.
    ''' </summary>
    Public Shared Sub Update(varPk_PessoalMaterialEscola As Integer, varFk_Pessoal As Integer, varAnoLetivoCivil As String, varTipoRegisto As String, varBeneficiaMaterial As Integer, varDiaRecebeuMaterial As DateTime, varDiaDevolveuMaterial As DateTime, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        Dim newRecord As New PessoalMaterialEscola()

        newRecord.Pk_PessoalMaterialEscola = varPk_PessoalMaterialEscola
        newRecord.Fk_Pessoal = varFk_Pessoal
        newRecord.AnoLetivoCivil = varAnoLetivoCivil
        newRecord.TipoRegisto = varTipoRegisto
        newRecord.BeneficiaMaterial = varBeneficiaMaterial
        newRecord.DiaRecebeuMaterial = varDiaRecebeuMaterial
        newRecord.DiaDevolveuMaterial = varDiaDevolveuMaterial
        newRecord.CreatedOn = varCreatedOn
        newRecord.CreatedBy = varCreatedBy
        newRecord.ModifiedOn = varModifiedOn
        newRecord.ModifiedBy = varModifiedBy
        newRecord.DeletedOn = varDeletedOn
        newRecord.DeletedBy = varDeletedBy
        ' Clearing IsNew makes Save treat the record as an existing row identified by
        ' Pk_PessoalMaterialEscola, rather than inserting a new one.
        newRecord.IsNew = False

        ' Same user-name choice as Insert: the request user when inside a web request, otherwise
        ' the thread principal.
        If HttpContext.Current IsNot Nothing Then
            newRecord.Save(HttpContext.Current.User.Identity.Name)
        Else
            newRecord.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#Region "Typed Columns"
    Public Shared ReadOnly Property Pk_PessoalMaterialEscolaColumn() As TableSchema.TableColumn
        Get
            ' Index 0 relies on the add order in GetTableSchema, where the primary key is added
            ' first.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is FK_Pessoal, the second column added.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLetivoCivilColumn() As TableSchema.TableColumn
        Get
            ' Index 2 is AnoLetivoCivil, the third column added.
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property TipoRegistoColumn() As TableSchema.TableColumn
        Get
            ' Index 3 is TipoRegisto, the fourth column added.
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property BeneficiaMaterialColumn() As TableSchema.TableColumn
        Get
            ' Index 4 is BeneficiaMaterial, the fifth column added.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property DiaRecebeuMaterialColumn() As TableSchema.TableColumn
        Get
            ' Index 5 is DiaRecebeuMaterial, the sixth column added.
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property DiaDevolveuMaterialColumn() As TableSchema.TableColumn
        Get
            ' Index 6 is DiaDevolveuMaterial, the seventh column added.
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 7 is CreatedOn, the first of the audit columns.
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            ' Index 8 is CreatedBy, the ninth column added.
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 9 is ModifiedOn, the tenth column added.
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 10 is ModifiedBy, the eleventh column added.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 11 is DeletedOn, the twelfth column added.
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' Index 12 is DeletedBy, the last column added; the count matches the 13 Columns.Add
            ' calls.
            Return Schema.Columns(12)
        End Get
    End Property
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used by every GetColumnValue and SetColumnValue call. Each
    ''' string must equal the ColumnName set in GetTableSchema, and the case can differ from the
    ''' property name.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member variable, which this
        ''' unused field provides.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These are Shared fields, not constants, so any code can reassign them at run time and
        ''' change which column every property reads.
        ''' </summary>
        Public Shared Pk_PessoalMaterialEscola As String = "PK_PessoalMaterialEscola"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared AnoLetivoCivil As String = "AnoLetivoCivil"
        Public Shared TipoRegisto As String = "TipoRegisto"
        Public Shared BeneficiaMaterial As String = "BeneficiaMaterial"
        Public Shared DiaRecebeuMaterial As String = "DiaRecebeuMaterial"
        Public Shared DiaDevolveuMaterial As String = "DiaDevolveuMaterial"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
    End Structure
#End Region

End Class

<Serializable()>
Public Class PessoalPenhoraCollection
    Inherits ActiveList(Of PessoalPenhora, PessoalPenhoraCollection)

    ''' <summary>
    ''' Same in-place rules as the filter above: only Equals clauses are evaluated, lookup is by
    ''' property name ignoring case, and the first failing clause removes the row.
    ''' </summary>
    Public Function Filter() As PessoalPenhoraCollection
        ' The walk is from the last index down, so removals do not disturb indexes still to be
        ' visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim pessoalPenhora As PessoalPenhora = Me(i)
            For Each wc As Where In Me.wheres
                Dim found As Boolean = False
                ' As above, every where's ColumnName must match a public property of the record,
                ' compared without regard to case.
                Dim pi As System.Reflection.PropertyInfo = pessoalPenhora.GetType().GetProperty(wc.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim value As Object = pi.GetValue(pessoalPenhora, Nothing)
                    Select Case wc.Comparison
                        Case Comparison.Equals
                            ' Type-sensitive boxed comparison: the parameter must have the same
                            ' runtime type as the property value to count as equal.
                            If Not Object.Equals(value, wc.ParameterValue) Then
                                found = True
                            End If
                    End Select
                End If
                If found Then
                    Me.Remove(pessoalPenhora)
                    Exit For
                End If
            Next
        Next
        ' Returns the same, now filtered, instance, so the removed rows are gone from the caller's
        ' collection too.
        Return Me
    End Function

End Class

End Namespace
