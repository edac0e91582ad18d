' Maps one row of the dbo.VencimentosSubTurno table to a SubSonic active record, so each instance
' reads, changes and saves that row through the base class. Every constructor first makes sure the
' shared table schema exists; it is built once and registered with the SubSonic provider, and the
' Schema property and CreateQuery reuse it. Typed properties read and write columns by the names
' held in the Columns structure, turning database nulls into 0 or 1 January 1900, and paired
' HasValue properties detect or force those nulls. The shared Insert and Update helpers fill a
' fresh instance from their arguments and save it under the current user's name.
Imports System.ComponentModel
Imports System.Data.Common
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities
Imports InovarMais.Core


Imports System.Web

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Table: VencimentosSubTurno
''' Primary Key: PK_VencimentoSubTurno
''' </summary>

  <Serializable()> _
Public Class VencimentosSubTurno
    Inherits SubSonic.ActiveRecord(Of VencimentosSubTurno)


#Region "Design patterns"

    ''' <summary>
    ''' Builds a new, unsaved record: schema first, because defaults and column access depend on it,
    ''' then the code defaults, then MarkNew so that a later Save inserts a row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, SetDefaults is never run here. When
    ''' useDatabaseDefaults is True the base class's ForceDefaults is applied instead; when it is
    ''' False neither is applied before the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Shared by the constructors that apply code defaults; the Boolean constructor bypasses it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by its primary key value. MarkNew is not called, so whether the record
    ''' counts as new afterwards is left to LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row whose columnName column equals columnValue; the strings in the Columns
    ''' structure give valid column names.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this, but GetTableSchema does real work only on the first call, so
    ''' repeated construction does not rebuild the schema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema lazily when BaseSchema is still Nothing, so shared users such as
    ''' CreateQuery and the column accessors work before any instance exists.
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
        ' The guard keeps the schema from being rebuilt and registered with the provider again on
        ' every call.
        If Not IsSchemaInitialized Then
            ' The same provider name appears again in the AddSchema registration below; changing
            ' only one of them leaves the schema attached to one provider and registered with
            ' another.
            Dim schema As New TableSchema.Table("VencimentosSubTurno", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            ' columns

            Dim colvarPk_VencimentoSubTurno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

            ' The key is an auto-increment column, so the database assigns it. This is why Insert
            ' never sets it, while Update must supply it to identify the row.
            With colvarPk_VencimentoSubTurno
                .ColumnName = "PK_VencimentoSubTurno"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = True
                .IsNullable = False
                .IsPrimaryKey = True
                .IsForeignKey = False
                .IsReadOnly = False

                ' Columns are added in a fixed order, and the ...Column accessors further down
                ' read them by position 0 to 9. Inserting or reordering an Add here shifts every
                ' accessor after it.
                schema.Columns.Add(colvarPk_VencimentoSubTurno)

            End With

            Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

            ' Although this column is named like a link, the schema marks it as nullable and not
            ' as a foreign key, so no relation is declared here.
            With colvarFk_Vencimento
                .ColumnName = "FK_Vencimento"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False

                schema.Columns.Add(colvarFk_Vencimento)

            End With

            Dim colvarValorFixo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

            ' ValorFixo and ValorFixoR are both nullable doubles; their properties read a null as
            ' 0.
            With colvarValorFixo
                .ColumnName = "ValorFixo"
                .DataType = DbType.[Double]
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False

                schema.Columns.Add(colvarValorFixo)

            End With

            Dim colvarValorFixoR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

            With colvarValorFixoR
                .ColumnName = "ValorFixoR"
                .DataType = DbType.[Double]
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False

                schema.Columns.Add(colvarValorFixoR)

            End With

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

            With colvarCreatedOn
                .ColumnName = "CreatedOn"
                .DataType = DbType.DateTime
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False

                schema.Columns.Add(colvarCreatedOn)

            End With

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

            ' The three audit name columns are non-Unicode text declared with a 250-character
            ' limit.
            With colvarCreatedBy
                .ColumnName = "CreatedBy"
                .DataType = DbType.AnsiString
                .MaxLength = 250
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False

                schema.Columns.Add(colvarCreatedBy)

            End With

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

            With colvarModifiedOn
                .ColumnName = "ModifiedOn"
                .DataType = DbType.DateTime
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False

                schema.Columns.Add(colvarModifiedOn)

            End With

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

            With colvarModifiedBy
                .ColumnName = "ModifiedBy"
                .DataType = DbType.AnsiString
                .MaxLength = 250
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False

                schema.Columns.Add(colvarModifiedBy)

            End With

            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

            With colvarDeletedOn
                .ColumnName = "DeletedOn"
                .DataType = DbType.DateTime
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False

                schema.Columns.Add(colvarDeletedOn)

            End With

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

            With colvarDeletedBy
                .ColumnName = "DeletedBy"
                .DataType = DbType.AnsiString
                .MaxLength = 250
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False

                schema.Columns.Add(colvarDeletedBy)

            End With

            ' Kept in the shared BaseSchema, which the Schema property returns on every later
            ' call.
            BaseSchema = schema
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosSubTurno", schema)
        End If
    End Sub

#End Region

#Region "Schema accessor"

    ''' <summary>
    ''' Returns a fresh SubSonic Query over this table on each call. Reading Schema first ensures
    ''' the table definition has been built.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    <XmlAttribute("Pk_VencimentoSubTurno")> _
    Public Property Pk_VencimentoSubTurno As Integer
        Get
            ' The key is read as a plain Integer because the column is declared not nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoSubTurno)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_VencimentoSubTurno, value)
        End Set
    End Property

    <XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento As Integer
        Get
            ' A database null and a stored 0 both read as 0 here; check Fk_VencimentoHasValue to
            ' tell them apart.
            Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
            If Not current.HasValue Then
                Return 0
            Else
                Return current.Value
            End If
        End Get
        Set(value As Integer)
            ' Any assignment, including 0, makes the column non-null. Set Fk_VencimentoHasValue to
            ' False to store a null.
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this flag out of XML output, where only the value attribute appears, so a
    ''' null travels through XML as 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_VencimentoHasValue As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Fk_Vencimento).HasValue
        End Get
        Set(value As Boolean)
            ' False writes Nothing. True writes 0 only when the column is null, so an existing
            ' value such as 42 is kept. Example: on a null column, setting True stores 0; then
            ' Fk_Vencimento returns 0 and the flag reads True.
            Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
            If Not value Then
                SetColumnValue(Columns.Fk_Vencimento, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.Fk_Vencimento, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ValorFixo")> _
    Public Property ValorFixo As Double
        Get
            ' Null reads as 0, so it cannot be told apart from a stored 0.0 without
            ' ValorFixoHasValue.
            Dim current As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
            If Not current.HasValue Then
                Return 0
            Else
                Return current.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.ValorFixo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorFixoHasValue As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.ValorFixo).HasValue
        End Get
        Set(value As Boolean)
            ' Same pattern as Fk_VencimentoHasValue: True on a null column stores 0.0, while True
            ' on 12.5 leaves 12.5 unchanged.
            Dim current As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
            If Not value Then
                SetColumnValue(Columns.ValorFixo, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.ValorFixo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ValorFixoR")> _
    Public Property ValorFixoR As Double
        Get
            ' Mirrors ValorFixo for the ValorFixoR column, with null read as 0.
            Dim current As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
            If Not current.HasValue Then
                Return 0
            Else
                Return current.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.ValorFixoR, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorFixoRHasValue As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.ValorFixoR).HasValue
        End Get
        Set(value As Boolean)
            ' False clears ValorFixoR to null; True fills 0 only when the column is currently
            ' null.
            Dim current As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
            If Not value Then
                SetColumnValue(Columns.ValorFixoR, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.ValorFixoR, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime
        Get
            Dim result As DateTime
            ' A null date reads as 1 January 1900, not DateTime.MinValue. That date therefore also
            ' appears in XML output, and it cannot be told apart from a real stored 1900-01-01;
            ' check CreatedOnHasValue.
            Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not current.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = current.Value
            End If
            Return result
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
        End Get
        Set(value As Boolean)
            Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not current.HasValue Then
                ' Forcing a value onto a null date stores the same 1900-01-01 that the getter
                ' already reports for null. After CreatedOnHasValue = True, CreatedOn looks
                ' unchanged; only the stored column moves from null to that date.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As DateTime
        Get
            Dim result As DateTime
            ' Same 1900-01-01 substitute for null as CreatedOn.
            Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not current.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = current.Value
            End If
            Return result
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
        End Get
        Set(value As Boolean)
            Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not current.HasValue Then
                ' As with CreatedOn, True on a null column stores 1900-01-01 and leaves any
                ' existing date alone.
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn As DateTime
        Get
            Dim result As DateTime
            ' Null again reads as 1900-01-01, so use DeletedOnHasValue to tell an unset date from
            ' that date.
            Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not current.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = current.Value
            End If
            Return result
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue
        End Get
        Set(value As Boolean)
            Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not current.HasValue Then
                ' Only a null column is filled; a set DeletedOn keeps its date when this flag is
                ' set to True.
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Builds a new record, copies each argument into its property and saves it, leaving the
    ''' primary key to the database. Every argument is a non-nullable number, date or string, so
    ''' this helper always writes a value into FK_Vencimento, the amounts and the dates. Passing
    ''' 1900-01-01 stores that date, not null.
    ''' </summary>
    Public Shared Sub Insert(varFk_Vencimento As Integer, varValorFixo As Double, varValorFixoR As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        Dim item As New VencimentosSubTurno()

        item.Fk_Vencimento = varFk_Vencimento

        item.ValorFixo = varValorFixo

        item.ValorFixoR = varValorFixoR

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Inside an ASP.NET request the name given to Save comes from the request's user identity.
        ' Outside one it comes from the thread's current principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes a row without loading it first. Every column is assigned from the arguments,
    ''' including CreatedOn and CreatedBy, so callers must pass the current values of columns they
    ''' do not mean to change.
    ''' </summary>
    Public Shared Sub Update(varPk_VencimentoSubTurno As Integer, varFk_Vencimento As Integer, varValorFixo As Double, varValorFixoR As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        Dim item As New VencimentosSubTurno()

        item.Pk_VencimentoSubTurno = varPk_VencimentoSubTurno

        item.Fk_Vencimento = varFk_Vencimento

        item.ValorFixo = varValorFixo

        item.ValorFixoR = varValorFixoR

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy


        ' Clearing IsNew makes Save treat the record as the existing row identified by
        ' varPk_VencimentoSubTurno, instead of inserting a new row.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Position 0 is the first column added in GetTableSchema; each accessor below depends on that
    ''' same add order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VencimentoSubTurnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ValorFixoRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    ''' <summary>
    ''' Position 9 is the tenth and last column added, DeletedBy.
    ''' </summary>
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Supplies the database column names passed to GetColumnValue and SetColumnValue by the typed
    ''' properties. Each string repeats the ColumnName set for that column in GetTableSchema.
    ''' </summary>
    Public Structure Columns

        Public x As Integer
        Public Shared Pk_VencimentoSubTurno As String = "PK_VencimentoSubTurno"
        Public Shared Fk_Vencimento As String = "FK_Vencimento"
        Public Shared ValorFixo As String = "ValorFixo"
        Public Shared ValorFixoR As String = "ValorFixoR"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"

    End Structure

#End Region
End Class
End Namespace
