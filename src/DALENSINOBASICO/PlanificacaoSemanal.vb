' Maps rows of the CA_PlanificacaoSemanal table in the dbo schema to an active-record object
' through SubSonic. It also declares a PortfolioAluno collection that can filter itself in memory.
' The table schema is built once, stored as the shared base schema and registered with the
' SubSonicProviderEnsinoBasico provider. Every constructor, the Schema property and the typed
' column accessors reach it first. Instance properties read and write column values by the names
' in the Columns structure, and nullable date and integer columns pair a value property with a
' HasValue flag. Insert and Update are shared shortcuts that fill a fresh record and save it under
' the current user's name.
Option Explicit On 
Option Strict On

Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic
Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Strongly-typed collection for the PortfolioAluno class.
''' </summary>
<Serializable()> _
Public Class PortfolioAlunoCollection
    Inherits ActiveList(Of PortfolioAluno, PortfolioAlunoCollection)
    ''' <summary>
    ''' The list starts empty; the where conditions that Filter reads come from the inherited
    ''' ActiveList state, not from this constructor.
    ''' </summary>
    Public Sub New()

    End Sub


    ''' <summary>
    ''' Removes items in place and returns this same collection, not a copy. Only Equals conditions
    ''' from the inherited wheres list are checked, so conditions with any other comparison never
    ''' remove an item.
    ''' </summary>
    Public Function Filter() As PortfolioAlunoCollection
        ' Walks from the last index down so that removing the current item does not shift items
        ' still to be visited. A forward loop would skip the element that follows each removed
        ' one.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As PortfolioAluno = Me(i)
            For Each w As Where In Me.wheres
                Dim isMatch As Boolean = False
                ' The property is found by the condition's column name with case ignored, so a
                ' condition on "nome" matches a public instance property named "Nome".
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim propertyValue As Object = pi.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case Comparison.Equals
                            ' Object.Equals treats two Nothing values as equal and compares boxed
                            ' values by type as well as value. For example, a property holding
                            ' Integer 5 does not equal a parameter of Long 5, so that item would
                            ' be removed.
                            If Not Object.Equals(propertyValue, w.ParameterValue) Then
                                ' A value that differs from the condition marks the item for
                                ' removal, so only items equal on every Equals condition are kept.
                                isMatch = True
                            End If
                    End Select
                End If
                If isMatch Then
                    Me.Remove(item)
                    ' The item is already gone, so the remaining conditions are not checked for
                    ' it.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the CA_PlanificacaoSemanal table.
''' </summary>
<Serializable()> _
Public Class PlanificacaoSemanal
    Inherits ActiveRecord(Of PlanificacaoSemanal)

    ''' <summary>
    ''' Builds a new unsaved record in a fixed order: schema first, then default values, then the
    ''' new flag, so that a later Save inserts a row.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With True, database defaults are forced onto the record. With False, no defaults are applied
    ''' at all, because unlike the parameterless constructor this one never calls SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub


    ''' <summary>
    ''' Defaults are applied first and then replaced by whatever LoadByKey reads for the given
    ''' primary key value.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Same order as the key constructor, but the row is looked up by the given column name and
    ''' value through LoadByParam.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared, so the schema is built per type rather than per instance, however many records are
    ''' created.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first read even if no instance exists yet. This lets CreateQuery and
    ''' the typed column properties work without constructing a record.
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
        ' The guard makes the build run once; later calls leave the registered schema as it is.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("CA_PlanificacaoSemanal", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"

            ' The order in which the columns are added below sets their indexes, 0 to 10, which
            ' the typed column properties rely on. Reordering these blocks changes what each of
            ' those properties returns.
            Dim colvarPkPlanificacaoSemanal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkPlanificacaoSemanal.ColumnName = "Pk_PlanificacaoSemanal"
            colvarPkPlanificacaoSemanal.DataType = DbType.Int32
            colvarPkPlanificacaoSemanal.MaxLength = 0
            ' Auto-increment, so the key is assigned by the database on insert; Insert never sets
            ' it.
            colvarPkPlanificacaoSemanal.AutoIncrement = True
            colvarPkPlanificacaoSemanal.IsNullable = False
            colvarPkPlanificacaoSemanal.IsPrimaryKey = True
            colvarPkPlanificacaoSemanal.IsForeignKey = False
            colvarPkPlanificacaoSemanal.IsReadOnly = False
            schema.Columns.Add(colvarPkPlanificacaoSemanal)

            Dim colvarFkPlanificacaoMensal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkPlanificacaoMensal.ColumnName = "Fk_PlanificacaoMensal"
            colvarFkPlanificacaoMensal.DataType = DbType.Int32
            colvarFkPlanificacaoMensal.MaxLength = 0
            colvarFkPlanificacaoMensal.AutoIncrement = False
            colvarFkPlanificacaoMensal.IsNullable = False
            colvarFkPlanificacaoMensal.IsPrimaryKey = False
            ' Marked as not a foreign key, so SubSonic is given no relationship for this column.
            ' The same holds for Fk_TempoLectivo and Fk_Turma below.
            colvarFkPlanificacaoMensal.IsForeignKey = False
            colvarFkPlanificacaoMensal.IsReadOnly = False
            schema.Columns.Add(colvarFkPlanificacaoMensal)

            Dim colvarDiaDoAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDiaDoAno.ColumnName = "DiaDoAno"
            ' Stored as non-Unicode text of up to 200 characters, not as a date type.
            colvarDiaDoAno.DataType = DbType.AnsiString
            colvarDiaDoAno.MaxLength = 200
            colvarDiaDoAno.AutoIncrement = False
            colvarDiaDoAno.IsNullable = True
            colvarDiaDoAno.IsPrimaryKey = False
            colvarDiaDoAno.IsForeignKey = False
            colvarDiaDoAno.IsReadOnly = False
            schema.Columns.Add(colvarDiaDoAno)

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

            Dim colvarFkTempoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkTempoLectivo.ColumnName = "Fk_TempoLectivo"
            colvarFkTempoLectivo.DataType = DbType.Int32
            colvarFkTempoLectivo.MaxLength = 0
            colvarFkTempoLectivo.AutoIncrement = False
            colvarFkTempoLectivo.IsNullable = True
            colvarFkTempoLectivo.IsPrimaryKey = False
            colvarFkTempoLectivo.IsForeignKey = False
            colvarFkTempoLectivo.IsReadOnly = False
            schema.Columns.Add(colvarFkTempoLectivo)

            Dim colvarFkTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkTurma.ColumnName = "Fk_Turma"
            colvarFkTurma.DataType = DbType.Int32
            colvarFkTurma.MaxLength = 0
            colvarFkTurma.AutoIncrement = False
            colvarFkTurma.IsNullable = True
            colvarFkTurma.IsPrimaryKey = False
            colvarFkTurma.IsForeignKey = False
            colvarFkTurma.IsReadOnly = False
            schema.Columns.Add(colvarFkTurma)

            Dim colvarHoraInicio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarHoraInicio.ColumnName = "HoraInicio"
            colvarHoraInicio.DataType = DbType.AnsiString
            colvarHoraInicio.MaxLength = 50
            colvarHoraInicio.AutoIncrement = False
            colvarHoraInicio.IsNullable = True
            colvarHoraInicio.IsPrimaryKey = False
            colvarHoraInicio.IsForeignKey = False
            colvarHoraInicio.IsReadOnly = False
            schema.Columns.Add(colvarHoraInicio)

            Dim colvarHoraTermo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarHoraTermo.ColumnName = "HoraTermo"
            colvarHoraTermo.DataType = DbType.AnsiString
            colvarHoraTermo.MaxLength = 50
            colvarHoraTermo.AutoIncrement = False
            colvarHoraTermo.IsNullable = True
            colvarHoraTermo.IsPrimaryKey = False
            colvarHoraTermo.IsForeignKey = False
            colvarHoraTermo.IsReadOnly = False
            schema.Columns.Add(colvarHoraTermo)

            ' The shared base schema is set before registration, so the Schema property returns
            ' this object from now on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_PlanificacaoSemanal", schema)
        End If
    End Sub


    ''' <summary>
    ''' Reads Schema, so the first call also triggers the schema build.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#Region "Props"
    <XmlAttribute("Pk_PlanificacaoSemanal")> _
    Public Property Pk_PlanificacaoSemanal() As Integer
        Get
            ' The key is read as a non-nullable Integer.
            Return GetColumnValue(Of Integer)(Columns.Pk_PlanificacaoSemanal)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_PlanificacaoSemanal, value)
        End Set
    End Property

    <XmlAttribute("Fk_PlanificacaoMensal")> _
    Public Property Fk_PlanificacaoMensal() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_PlanificacaoMensal)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_PlanificacaoMensal, value)
        End Set
    End Property

    <XmlAttribute("DiaDoAno")> _
    Public Property DiaDoAno() As String
        Get
            Return GetColumnValue(Of String)(Columns.DiaDoAno)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DiaDoAno, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Dim result As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            ' A null column comes back as 1 January 1900 rather than Nothing. Callers use
            ' CreatedOnHasValue to tell a stored date from this placeholder.
            Return If(result.HasValue, result.Value, New Date(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue Then Return True
            Return False

        End Get
        Set(ByVal value As Boolean)
            ' False clears the column to null. True on a null column stores the 1900-01-01
            ' placeholder, and True on a column that already holds a date leaves it unchanged.
            ' Example: starting from null, setting True stores 1900-01-01, and the getter then
            ' reports True.
            Dim DecValue As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not DecValue.HasValue Then
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            Dim result As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            ' Same placeholder rule as CreatedOn: a null ModifiedOn reads as 1 January 1900.
            Return If(result.HasValue, result.Value, New Date(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue Then Return True
            Return False

        End Get
        Set(ByVal value As Boolean)
            ' Mirrors CreatedOnHasValue: False writes null, and True writes 1900-01-01 only when
            ' the column is currently null.
            Dim DecValue As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not DecValue.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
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

    <XmlAttribute("Fk_TempoLectivo")> _
    Public Property Fk_TempoLectivo() As Integer
        Get
            Dim result? = GetColumnValue(Of Integer?)(Columns.Fk_TempoLectivo)
            ' A stored 0 and a null look the same here; use Fk_TempoLectivoHasValue to tell them
            ' apart.
            Return If(result.HasValue, result.Value, 0) ' return 0 if null or not set
        End Get
        Set(ByVal value As Integer)
            ' The setter always writes a number, so assigning 0 stores 0, not null. Clearing the
            ' column needs Fk_TempoLectivoHasValue = False.
            SetColumnValue(Columns.Fk_TempoLectivo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_TempoLectivoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_TempoLectivo).HasValue Then Return True
            Return False

        End Get
        Set(ByVal value As Boolean)
            Dim DecValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TempoLectivo)
            If Not value Then
                SetColumnValue(Columns.Fk_TempoLectivo, Nothing)
            ElseIf value And Not DecValue.HasValue Then
                ' True on a null column stores 0 as the placeholder; an existing value is kept.
                SetColumnValue(Columns.Fk_TempoLectivo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Turma")> _
    Public Property Fk_Turma() As Integer
        Get
            Dim result? = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
            ' As with Fk_TempoLectivo, null reads as 0; Fk_TurmaHasValue separates the two cases.
            Return If(result.HasValue, result.Value, 0) ' return 0 if null or not set
        End Get
        Set(ByVal value As Integer)
            ' Always stores a number, so 0 is written as 0 rather than null.
            SetColumnValue(Columns.Fk_Turma, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_TurmaHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Turma).HasValue Then Return True
            Return False

        End Get
        Set(ByVal value As Boolean)
            Dim DecValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
            If Not value Then
                SetColumnValue(Columns.Fk_Turma, Nothing)
            ElseIf value And Not DecValue.HasValue Then
                ' True on a null column stores 0; an existing value is kept.
                SetColumnValue(Columns.Fk_Turma, 0)
            End If
        End Set
    End Property

    <XmlAttribute("HoraInicio")> _
    Public Property HoraInicio() As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraInicio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraInicio, value)
        End Set
    End Property

    <XmlAttribute("HoraTermo")> _
    Public Property HoraTermo() As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraTermo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraTermo, value)
        End Set
    End Property

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Utility Methods"
    ''' <summary>
    ''' Every nullable column gets a value on this path, because the dates arrive as Date and the
    ''' two integer references as Integer. Passing 0 for Fk_Turma therefore stores 0, not null.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_PlanificacaoMensal As Integer, ByVal varDiaDoAno As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varFk_TempoLectivo As Integer, ByVal varFk_Turma As Integer, ByVal varHoraInicio As String, ByVal varHoraTermo As String)
        Dim item As New PlanificacaoSemanal()
        item.Fk_PlanificacaoMensal = varFk_PlanificacaoMensal
        item.DiaDoAno = varDiaDoAno
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.Fk_TempoLectivo = varFk_TempoLectivo
        item.Fk_Turma = varFk_Turma
        item.HoraInicio = varHoraInicio
        item.HoraTermo = varHoraTermo
        ' Under ASP.NET, the web request's user name is passed to Save. Otherwise the current
        ' thread principal's name is used.
        If Web.HttpContext.Current IsNot Nothing Then
            item.Save(Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


    ''' <summary>
    ''' The row is not read first. A fresh instance is filled with the given values and saved as an
    ''' update keyed by varPk_PlanificacaoSemanal. Every column is overwritten, CreatedOn and
    ''' CreatedBy included, so callers must pass the current values to keep them.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_PlanificacaoSemanal As Integer, ByVal varFk_PlanificacaoMensal As Integer, ByVal varDiaDoAno As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varFk_TempoLectivo As Integer, ByVal varFk_Turma As Integer, ByVal varHoraInicio As String, ByVal varHoraTermo As String)
        Dim item As New PlanificacaoSemanal()
        item.Pk_PlanificacaoSemanal = varPk_PlanificacaoSemanal
        item.Fk_PlanificacaoMensal = varFk_PlanificacaoMensal
        item.DiaDoAno = varDiaDoAno
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.Fk_TempoLectivo = varFk_TempoLectivo
        item.Fk_Turma = varFk_Turma
        item.HoraInicio = varHoraInicio
        item.HoraTermo = varHoraTermo
        ' Without this, the MarkNew call in the constructor would make Save insert a new row
        ' instead of updating.
        item.IsNew = False
        ' The user name is chosen the same way as in Insert.
        If Web.HttpContext.Current IsNot Nothing Then
            item.Save(Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_PlanificacaoSemanalColumn() As TableSchema.TableColumn
        Get
            ' Index 0 matches the first column added in GetTableSchema. Each property below
            ' likewise depends on that order.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PlanificacaoMensalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DiaDoAnoColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property Fk_TempoLectivoColumn() As TableSchema.TableColumn
        Get
            ' Index 7 is Fk_TempoLectivo, the eighth column added.
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property HoraTermoColumn() As TableSchema.TableColumn
        Get
            ' Index 10 is HoraTermo, the last column added.
            Return Schema.Columns(10)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column name strings that the instance properties pass to GetColumnValue and
    ''' SetColumnValue. Each must match the ColumnName set in GetTableSchema, or reads and writes go
    ''' to a column the schema does not define.
    ''' </summary>
    Public Structure Columns

        Public x As Integer
        Public Shared Pk_PlanificacaoSemanal As String = "Pk_PlanificacaoSemanal"
        Public Shared Fk_PlanificacaoMensal As String = "Fk_PlanificacaoMensal"
        Public Shared DiaDoAno As String = "DiaDoAno"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Fk_TempoLectivo As String = "Fk_TempoLectivo"
        Public Shared Fk_Turma As String = "Fk_Turma"
        Public Shared HoraInicio As String = "HoraInicio"
        Public Shared HoraTermo As String = "HoraTermo"


    End Structure
#End Region

End Class
End Namespace
