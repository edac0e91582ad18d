Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
#Region " FaltasDescontaTempoServico Class "
<Serializable()> _
Partial Public Class FaltasDescontaTempoServico
    Inherits ActiveRecord(Of FaltasDescontaTempoServico)

#Region " Constructors "

    ''' <summary>
    ''' Applies the schema's column defaults and marks the record new, so Save inserts.
    ''' </summary>
    Public Sub New()
        ' SetSQLProps runs first in every constructor because the defaults and loads that follow
        ' work from the shared column schema. The build happens only while IsSchemaInitialized is
        ' false, so constructing many records costs one flag check each after the first.
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With False no defaults are applied at all. With True ForceDefaults is used instead of
    ''' SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        ' Passing False is the only way to construct a record without InitSetDefaults. MarkNew
        ' still runs in both branches, so Save on this object inserts either way.
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Called by three of the four constructors, all except the Boolean one, and always after
    ''' SetSQLProps so the schema it reads from already exists.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are applied first, then the row with this primary key is loaded over them.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        ' Unlike the parameterless constructor, this one does not call MarkNew, so whether the
        ' object counts as new afterwards is left to LoadByKey.
        SetSQLProps()
        InitSetDefaults()
        ' keyID is typed Object, but the only primary key column is declared Int32, so callers
        ' normally pass an Integer here.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName must be a database column name from Columns, such as FK_Falta.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' Like the keyed constructor, this skips MarkNew and leaves the record state to
        ' LoadByParam.
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region " Schema and Query Accessor  "

    ''' <summary>
    ''' Being Protected Shared lets both the constructors and the Schema property start the build
    ''' without needing an instance. It does nothing but forward to GetTableSchema, whose
    ''' IsSchemaInitialized check makes repeated calls cheap.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first access, so shared members like CreateQuery work before any
    ''' instance exists.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            ' The same TableSchema.Table object is returned on every call and shared by every
            ' instance, so changing it through this property changes it for all records and
            ' queries of this class.
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds thirteen column definitions in a fixed order: the key, FK_Falta, five Boolean flags,
    ''' the four audit columns, then two more flags. That order fixes the indexes the typed column
    ''' accessors use; for example, ConcTotal is index 12 because it is the thirteenth column added.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        
        ' The schema is built once and shared by all instances. Registering it with the provider
        ' under the table name is what lets queries from CreateQuery resolve this table.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("FaltasDescontaTempoServico", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' A fresh collection must be in place before the first Add below. Every column is then
            ' appended in turn, so a column's position in this method equals its index in Columns.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"

            ' Each column repeats one pattern: construct it against this schema, set its name and
            ' DbType, give a MaxLength, set the auto-increment, nullable, key, foreign-key and
            ' read-only flags, then append it.
            Dim colvarPk_FaltaDescontaTempoServico As New TableSchema.TableColumn(schema)
            colvarPk_FaltaDescontaTempoServico.ColumnName = "Pk_FaltaDescontaTempoServico"
            colvarPk_FaltaDescontaTempoServico.DataType = DbType.Int32
            ' MaxLength is 0 for every integer, Boolean and date column. Only CreatedBy and
            ' ModifiedBy set a length.
            colvarPk_FaltaDescontaTempoServico.MaxLength = 0
            ' The database generates the key, so new records leave it unset.
            colvarPk_FaltaDescontaTempoServico.AutoIncrement = True
            ' The key is the only column declared NOT NULL. That is why its property reads a plain
            ' Integer and has no HasValue companion, unlike FK_Falta, the flags and the dates.
            colvarPk_FaltaDescontaTempoServico.IsNullable = False
            ' This is the only column with IsPrimaryKey True, so it is the column that LoadByKey
            ' and the save issued by Update match rows on.
            colvarPk_FaltaDescontaTempoServico.IsPrimaryKey = True
            colvarPk_FaltaDescontaTempoServico.IsForeignKey = False
            colvarPk_FaltaDescontaTempoServico.IsReadOnly = False
            schema.Columns.Add(colvarPk_FaltaDescontaTempoServico)

            Dim colvarFk_Falta As New TableSchema.TableColumn(schema)
            colvarFk_Falta.ColumnName = "FK_Falta"
            colvarFk_Falta.DataType = DbType.Int32
            colvarFk_Falta.MaxLength = 0
            colvarFk_Falta.AutoIncrement = False
            ' Every column except the key accepts NULL, which is why the property getters below
            ' substitute defaults.
            colvarFk_Falta.IsNullable = True
            colvarFk_Falta.IsPrimaryKey = False
            ' FK_Falta is declared with IsForeignKey False, like every column here. The schema
            ' therefore records no link to another table, and nothing in this class checks that a
            ' referenced row exists.
            colvarFk_Falta.IsForeignKey = False
            colvarFk_Falta.IsReadOnly = False
            schema.Columns.Add(colvarFk_Falta)

            Dim colvarAntig30Mais As New TableSchema.TableColumn(schema)
            colvarAntig30Mais.ColumnName = "Antig30Mais"
            ' Seven columns are Boolean flags, and all are nullable. Each can hold three states
            ' (NULL, False, True), which the typed properties collapse to two.
            colvarAntig30Mais.DataType = DbType.Boolean
            colvarAntig30Mais.MaxLength = 0
            colvarAntig30Mais.AutoIncrement = False
            colvarAntig30Mais.IsNullable = True
            colvarAntig30Mais.IsPrimaryKey = False
            colvarAntig30Mais.IsForeignKey = False
            colvarAntig30Mais.IsReadOnly = False
            schema.Columns.Add(colvarAntig30Mais)

            Dim colvarAntigTotal As New TableSchema.TableColumn(schema)
            colvarAntigTotal.ColumnName = "AntigTotal"
            colvarAntigTotal.DataType = DbType.Boolean
            colvarAntigTotal.MaxLength = 0
            colvarAntigTotal.AutoIncrement = False
            colvarAntigTotal.IsNullable = True
            colvarAntigTotal.IsPrimaryKey = False
            colvarAntigTotal.IsForeignKey = False
            colvarAntigTotal.IsReadOnly = False
            schema.Columns.Add(colvarAntigTotal)

            Dim colvarProg30Mais As New TableSchema.TableColumn(schema)
            colvarProg30Mais.ColumnName = "Prog30Mais"
            colvarProg30Mais.DataType = DbType.Boolean
            colvarProg30Mais.MaxLength = 0
            colvarProg30Mais.AutoIncrement = False
            colvarProg30Mais.IsNullable = True
            colvarProg30Mais.IsPrimaryKey = False
            colvarProg30Mais.IsForeignKey = False
            colvarProg30Mais.IsReadOnly = False
            schema.Columns.Add(colvarProg30Mais)

            Dim colvarProgTotal As New TableSchema.TableColumn(schema)
            colvarProgTotal.ColumnName = "ProgTotal"
            colvarProgTotal.DataType = DbType.Boolean
            colvarProgTotal.MaxLength = 0
            colvarProgTotal.AutoIncrement = False
            colvarProgTotal.IsNullable = True
            colvarProgTotal.IsPrimaryKey = False
            colvarProgTotal.IsForeignKey = False
            colvarProgTotal.IsReadOnly = False
            schema.Columns.Add(colvarProgTotal)

            Dim colvarAposentTotal As New TableSchema.TableColumn(schema)
            ' AposentTotal is the fifth flag and the last one before the audit columns, which puts
            ' it at index 6.
            colvarAposentTotal.ColumnName = "AposentTotal"
            colvarAposentTotal.DataType = DbType.Boolean
            colvarAposentTotal.MaxLength = 0
            colvarAposentTotal.AutoIncrement = False
            colvarAposentTotal.IsNullable = True
            colvarAposentTotal.IsPrimaryKey = False
            colvarAposentTotal.IsForeignKey = False
            colvarAposentTotal.IsReadOnly = False
            schema.Columns.Add(colvarAposentTotal)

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
            ' Audit user names are ANSI strings of at most 50 characters.
            colvarCreatedBy.MaxLength = 50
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
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            ' Conc30Mais and ConcTotal are added after the audit columns rather than beside the
            ' other flags, so their indexes are 11 and 12, not 7 and 8.
            Dim colvarConc30Mais As New TableSchema.TableColumn(schema)
            colvarConc30Mais.ColumnName = "Conc30Mais"
            colvarConc30Mais.DataType = DbType.Boolean
            colvarConc30Mais.MaxLength = 0
            colvarConc30Mais.AutoIncrement = False
            colvarConc30Mais.IsNullable = True
            colvarConc30Mais.IsPrimaryKey = False
            colvarConc30Mais.IsForeignKey = False
            colvarConc30Mais.IsReadOnly = False
            schema.Columns.Add(colvarConc30Mais)

            Dim colvarConcTotal As New TableSchema.TableColumn(schema)
            colvarConcTotal.ColumnName = "ConcTotal"
            colvarConcTotal.DataType = DbType.Boolean
            colvarConcTotal.MaxLength = 0
            colvarConcTotal.AutoIncrement = False
            colvarConcTotal.IsNullable = True
            colvarConcTotal.IsPrimaryKey = False
            colvarConcTotal.IsForeignKey = False
            colvarConcTotal.IsReadOnly = False
            schema.Columns.Add(colvarConcTotal)

            ' Schema and the typed column accessors read BaseSchema, not the local variable, so it
            ' must be assigned before anything queries the table.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("FaltasDescontaTempoServico", schema)
        End If
    End Sub

    ''' <summary>
    ''' The query runs against the provider named when the schema was built.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Each call returns a new Query object, so conditions added to one query do not carry over
        ' to another.
        Return New Query(Schema)
    End Function

#End Region

#Region " Props "

    ''' <summary>
    ''' Each value property is serialized as an XML attribute under its own name, while every
    ''' HasValue companion is XmlIgnore. A serialized record therefore carries 0, False or 1 January
    ''' 1900 for NULL columns and cannot show which columns were NULL.
    ''' </summary>
    <XmlAttribute("Pk_FaltaDescontaTempoServico")> _
	Public Property Pk_FaltaDescontaTempoServico() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_FaltaDescontaTempoServico)
		End Get
		Set(ByVal value As Integer)
			' Setting the key on a fresh object is how Update points its save at an existing row.
			' Insert never sets it.
			SetColumnValue(Columns.Pk_FaltaDescontaTempoServico, value)
		End Set
	End Property

    <XmlAttribute("Fk_Falta")> _
	Public Property Fk_Falta() As Integer
		Get
			' A NULL FK_Falta reads as 0, so a link to 0 and no link look the same here. Use
			' Fk_FaltaHasValue to tell them apart.
			Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Falta)
			If Not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			' The setter always stores a non-NULL value, so assigning 0 records a link to 0. The
			' only way to write NULL back is to set Fk_FaltaHasValue to False.
			SetColumnValue(Columns.Fk_Falta, value)
		End Set
	End Property

    <XmlIgnore()> _
	Public Property Fk_FaltaHasValue() As Boolean
		Get
			' Comparing a Nullable(Of Integer) with Nothing is true exactly when it has no value,
			' so this returns HasValue.
			Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Falta) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
            ' currentValue is read before branching but is only consulted when value is True.
            Dim currentValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Falta)
            ' False writes NULL. True only fills in 0 when the column is NULL and leaves an
            ' existing value untouched.
            If (Not value) Then
    SetColumnValue(Columns.Fk_Falta, Nothing)
    ElseIf (value And Not currentValue.HasValue) Then
    ' Worked case: if the column is NULL, setting True stores 0, after which Fk_Falta reads 0 and
    ' Fk_FaltaHasValue reads True. Had the column held 7, it would stay 7.
    SetColumnValue(Columns.Fk_Falta, 0)
    End If
        End Set
	End Property

    <XmlAttribute("Antig30Mais")> _
	Public Property Antig30Mais() As Boolean
		Get
			' NULL reads as False, as with every flag column in this class. An unset flag and an
			' explicit False only differ through the matching HasValue property.
			Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Antig30Mais)
			If Not result.HasValue Then
				Return False
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			' Assigning False here stores an explicit False, not NULL, so Antig30MaisHasValue
			' becomes True afterwards.
			SetColumnValue(Columns.Antig30Mais, value)
		End Set
	End Property

    <XmlIgnore()> _
	Public Property Antig30MaisHasValue() As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Antig30Mais) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
            Dim currentValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Antig30Mais)
            ' Same rule as Fk_FaltaHasValue: False clears to NULL, and True writes False only when
            ' the column is currently NULL.
            If (Not value) Then
    SetColumnValue(Columns.Antig30Mais, Nothing)
    ElseIf (value And Not currentValue.HasValue) Then
    ' Worked case: a NULL flag set to HasValue True reads False both before and after. Only
    ' Antig30MaisHasValue changes, from False to True.
    SetColumnValue(Columns.Antig30Mais, False)
    End If
        End Set
	End Property

    <XmlAttribute("AntigTotal")> _
	Public Property AntigTotal() As Boolean
		Get
			Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AntigTotal)
			If Not result.HasValue Then
				Return False
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			' As with every flag setter, this never writes NULL. Clearing AntigTotal back to NULL
			' goes through AntigTotalHasValue = False.
			SetColumnValue(Columns.AntigTotal, value)
		End Set
	End Property

    <XmlIgnore()> _
	Public Property AntigTotalHasValue() As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AntigTotal) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
            Dim currentValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AntigTotal)
            If (Not value) Then
    SetColumnValue(Columns.AntigTotal, Nothing)
    ElseIf (value And Not currentValue.HasValue) Then
    SetColumnValue(Columns.AntigTotal, False)
    End If
        End Set
	End Property

    <XmlAttribute("Prog30Mais")> _
	Public Property Prog30Mais() As Boolean
		Get
			Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Prog30Mais)
			If Not result.HasValue Then
				Return False
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.Prog30Mais, value)
		End Set
	End Property

    <XmlIgnore()> _
	Public Property Prog30MaisHasValue() As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Prog30Mais) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
            Dim currentValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Prog30Mais)
            If (Not value) Then
    SetColumnValue(Columns.Prog30Mais, Nothing)
    ElseIf (value And Not currentValue.HasValue) Then
    SetColumnValue(Columns.Prog30Mais, False)
    End If
        End Set
	End Property

    <XmlAttribute("ProgTotal")> _
	Public Property ProgTotal() As Boolean
		Get
			Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.ProgTotal)
			If Not result.HasValue Then
				Return False
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.ProgTotal, value)
		End Set
	End Property

    <XmlIgnore()> _
	Public Property ProgTotalHasValue() As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.ProgTotal) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
            Dim currentValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.ProgTotal)
            If (Not value) Then
    SetColumnValue(Columns.ProgTotal, Nothing)
    ElseIf (value And Not currentValue.HasValue) Then
    SetColumnValue(Columns.ProgTotal, False)
    End If
        End Set
	End Property

    <XmlAttribute("AposentTotal")> _
	Public Property AposentTotal() As Boolean
		Get
			Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AposentTotal)
			If Not result.HasValue Then
				Return False
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.AposentTotal, value)
		End Set
	End Property

    <XmlIgnore()> _
	Public Property AposentTotalHasValue() As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AposentTotal) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
            Dim currentValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AposentTotal)
            If (Not value) Then
    SetColumnValue(Columns.AposentTotal, Nothing)
    ElseIf (value And Not currentValue.HasValue) Then
    SetColumnValue(Columns.AposentTotal, False)
    End If
        End Set
	End Property

    <XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As Date
		Get
			Dim retVal As Date
			' The column is read as Nullable(Of Date) first, so NULL can be detected before the
			' value is narrowed to a plain Date.
			Dim result As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
			If Not result.HasValue Then
				' A NULL CreatedOn reads as 1 January 1900, not Date.MinValue. Code comparing
				' dates must treat that value as unset or check CreatedOnHasValue first.
				retVal = #1/1/1900#
			Else
				retVal = result.Value
			End If
			Return retVal
		End Get
		Set(ByVal value As Date)
			' Assigning a date always stores it, even #1/1/1900#. After that, CreatedOn reads the
			' same as it would for NULL, but CreatedOnHasValue is True.
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property

    <XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
            Dim currentValue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If (Not value) Then
    SetColumnValue(Columns.CreatedOn, Nothing)
    ElseIf (value And Not currentValue.HasValue) Then
    ' Marking the date present stores the same 1900 value the getter returns for NULL, so both
    ' states read alike.
    SetColumnValue(Columns.CreatedOn, #1/1/1900#)
    End If
        End Set
	End Property

    <XmlAttribute("CreatedBy")> _
	Public Property CreatedBy() As String
		Get
			' This string column gets no substitute, unlike the flag and date properties, and
			' there is no CreatedByHasValue companion, so the getter returns whatever
			' GetColumnValue yields.
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property

    <XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn() As Date
		Get
			Dim retVal As Date
			Dim result As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
			If Not result.HasValue Then
				' Same 1900 substitute for a NULL ModifiedOn as CreatedOn uses; check
				' ModifiedOnHasValue to tell them apart.
				retVal = #1/1/1900#
			Else
				retVal = result.Value
			End If
			Return retVal
		End Get
		Set(ByVal value As Date)
			' Like CreatedOn, this setter never writes NULL. Clearing the column goes through
			' ModifiedOnHasValue = False.
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property

    <XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
            Dim currentValue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If (Not value) Then
    SetColumnValue(Columns.ModifiedOn, Nothing)
    ElseIf (value And Not currentValue.HasValue) Then
    SetColumnValue(Columns.ModifiedOn, #1/1/1900#)
    End If
        End Set
	End Property

    <XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy() As String
		Get
			' Like CreatedBy, this value is read straight through GetColumnValue with no default
			' substituted.
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.ModifiedBy, value)
		End Set
	End Property

    <XmlAttribute("Conc30Mais")> _
	Public Property Conc30Mais() As Boolean
		Get
			Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Conc30Mais)
			If Not result.HasValue Then
				Return False
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			' Conc30Mais is schema index 11, after the audit columns. The property itself reads
			' and writes by name through Columns.Conc30Mais, so its position does not affect it.
			SetColumnValue(Columns.Conc30Mais, value)
		End Set
	End Property

    <XmlIgnore()> _
	Public Property Conc30MaisHasValue() As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Conc30Mais) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
            Dim currentValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Conc30Mais)
            If (Not value) Then
    SetColumnValue(Columns.Conc30Mais, Nothing)
    ElseIf (value And Not currentValue.HasValue) Then
    SetColumnValue(Columns.Conc30Mais, False)
    End If
        End Set
	End Property

    <XmlAttribute("ConcTotal")> _
	Public Property ConcTotal() As Boolean
		Get
			Dim result As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.ConcTotal)
			If Not result.HasValue Then
				Return False
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.ConcTotal, value)
		End Set
	End Property

    <XmlIgnore()> _
	Public Property ConcTotalHasValue() As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.ConcTotal) IsNot Nothing
		End Get
		Set(ByVal value As Boolean)
            Dim currentValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.ConcTotal)
            If (Not value) Then
    SetColumnValue(Columns.ConcTotal, Nothing)
    ElseIf (value And Not currentValue.HasValue) Then
    SetColumnValue(Columns.ConcTotal, False)
    End If
        End Set
	End Property

#End Region


#Region " Typed Columns "

    ''' <summary>
    ''' Every typed accessor goes through Schema, so calling one before any instance exists builds
    ''' the schema first. Each returns the shared TableColumn object held in that schema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FaltaDescontaTempoServicoColumn() As TableSchema.TableColumn
        Get
            ' Typed column accessors index by position, so indexes 0 to 12 must follow the order
            ' columns are added in GetTableSchema. Reordering or inserting a column there silently
            ' shifts every accessor below.
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' The column at index 1 carries the database spelling FK_Falta, while the instance property is
    ''' spelled Fk_Falta.
    ''' </summary>
    Public Shared ReadOnly Property Fk_FaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Antig30MaisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property AntigTotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Prog30MaisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ProgTotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property AposentTotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property Conc30MaisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property ConcTotalColumn() As TableSchema.TableColumn
        Get
            ' Index 12 is ConcTotal, the thirteenth and last column added in GetTableSchema.
            Return Schema.Columns(12)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' These names are passed to GetColumnValue, SetColumnValue and queries. Each must equal the
    ''' ColumnName set in GetTableSchema, or reads and writes miss the column.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member. Every column name
        ''' below is Shared, so this field is what lets the structure compile.
        ''' </summary>
        Dim x As Int32

        ''' <summary>
        ''' The properties read and write values only through these strings, while the typed column
        ''' accessors use positions. A renamed or added column must therefore be changed both here
        ''' and in GetTableSchema.
        ''' </summary>
        Public Shared Pk_FaltaDescontaTempoServico As String = "Pk_FaltaDescontaTempoServico"
        ''' <summary>
        ''' The database column is FK_Falta while the property is Fk_Falta. Queries and LoadByParam
        ''' need this string, not the property name.
        ''' </summary>
        Public Shared Fk_Falta As String = "FK_Falta"
        Public Shared Antig30Mais As String = "Antig30Mais"
        Public Shared AntigTotal As String = "AntigTotal"
        Public Shared Prog30Mais As String = "Prog30Mais"
        Public Shared ProgTotal As String = "ProgTotal"
        Public Shared AposentTotal As String = "AposentTotal"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Conc30Mais As String = "Conc30Mais"
        Public Shared ConcTotal As String = "ConcTotal"

    End Structure

#End Region

#Region " Shared Query Methods "


    ''' <summary>
    ''' The key is not set here; the database assigns it because the column is auto-increment.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Falta As Integer, ByVal varAntig30Mais As Boolean, ByVal varAntigTotal As Boolean, ByVal varProg30Mais As Boolean, ByVal varProgTotal As Boolean, ByVal varAposentTotal As Boolean, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varConc30Mais As Boolean, ByVal varConcTotal As Boolean)
        ' The parameterless constructor applies defaults and marks the object new, so the Save
        ' below inserts a row. Because Insert is a Sub and item is local, the caller gets no
        ' reference to the new record or its generated key.
        Dim item As New FaltasDescontaTempoServico()

        ' All twelve non-key columns are assigned, so the flags, the dates and FK_Falta are stored
        ' non-NULL. Passing 0 for varFk_Falta saves 0, not NULL, and the Date parameters have no
        ' way to carry NULL.
        item.Fk_Falta = varFk_Falta
        item.Antig30Mais = varAntig30Mais
        item.AntigTotal = varAntigTotal
        item.Prog30Mais = varProg30Mais
        item.ProgTotal = varProgTotal
        item.AposentTotal = varAposentTotal
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.Conc30Mais = varConc30Mais
        item.ConcTotal = varConcTotal

        ' Save receives the current user's name for the audit columns. Outside a web request
        ' HttpContext.Current is Nothing, so the thread principal supplies the name instead.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

    ''' <summary>
    ''' Update takes the key followed by the same twelve column values as Insert, in the same order.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FaltaDescontaTempoServico As Integer, ByVal varFk_Falta As Integer, ByVal varAntig30Mais As Boolean, ByVal varAntigTotal As Boolean, ByVal varProg30Mais As Boolean, ByVal varProgTotal As Boolean, ByVal varAposentTotal As Boolean, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varConc30Mais As Boolean, ByVal varConcTotal As Boolean)
        Dim item As New FaltasDescontaTempoServico()

        ' The key chooses which row the save rewrites. The object is not loaded first, so no
        ' existing value from that row is read or kept.
        item.Pk_FaltaDescontaTempoServico = varPk_FaltaDescontaTempoServico
        item.Fk_Falta = varFk_Falta
        item.Antig30Mais = varAntig30Mais
        item.AntigTotal = varAntigTotal
        item.Prog30Mais = varProg30Mais
        item.ProgTotal = varProgTotal
        item.AposentTotal = varAposentTotal
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.Conc30Mais = varConc30Mais
        item.ConcTotal = varConcTotal

        ' The object is built fresh rather than loaded, and clearing IsNew makes Save issue an
        ' update keyed on Pk_FaltaDescontaTempoServico instead of an insert. Every column comes
        ' from the parameters, so callers must pass the original CreatedOn and CreatedBy or those
        ' values are replaced.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

#End Region

End Class
#End Region

End Namespace
