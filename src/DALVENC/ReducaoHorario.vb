' Maps a database table of six nullable columns plus an auto-increment integer key onto a SubSonic
' ActiveRecord. Every constructor first calls SetSQLProps, which builds the column schema once,
' stores it in BaseSchema and registers it with the SubSonicProviderVencimentosP provider; only
' then does it apply defaults, mark the record new or load it. The typed properties read and write
' columns through the names in the Columns structure, and the typed column accessors fetch schema
' columns by position, so both depend on the order and names used in GetTableSchema. The shared
' Insert and Update helpers fill a fresh instance and save it under the current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' This is an ActiveRecord class which wraps the ReducaoHorario table.
''' </summary>
<Serializable()> _
Public Class ReducaoHorario
    Inherits ActiveRecord(Of ReducaoHorario)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds the schema, applies SetDefaults and marks the record as new, so a later Save inserts
    ''' a row instead of updating one.
    ''' </summary>
    Public Sub New()
      MyBase.New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults is used instead of SetDefaults; when it is
    ''' False, neither runs and every column starts unset before the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
      MyBase.New()
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Called by every constructor except the Boolean one, so those three share one defaulting
    ''' step.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()

    End Sub

    ''' <summary>
    ''' Loads the row whose primary key (ID) equals keyID; MarkNew is not called because the load
    ''' sets the record's state.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
      MyBase.New()
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any column; passing a name from the Columns structure keeps it spelled the same as
    ''' in the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
      MyBase.New()
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared and run first in each constructor, so the schema exists before any column value is
    ''' read or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Props"

    ''' <summary>
    ''' Builds the schema on first access if no constructor has run yet, so shared callers such as
    ''' CreateQuery and the typed column accessors can use it directly.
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

        ' The IsSchemaInitialized guard makes repeated calls from every constructor cheap; columns
        ' are added and the provider registration happens only on the first build.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("ReducaoHorario", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection
            schema.SchemaName = "dbo"
            'columns

            Dim colvarAnosInf As New TableSchema.TableColumn(schema)
            colvarAnosInf.ColumnName = "AnosInf"
            colvarAnosInf.DataType = DbType.Int32
            colvarAnosInf.MaxLength = 0
            colvarAnosInf.AutoIncrement = False
            colvarAnosInf.IsNullable = True
            colvarAnosInf.IsPrimaryKey = False
            colvarAnosInf.IsForeignKey = False
            colvarAnosInf.IsReadOnly = False

            schema.Columns.Add(colvarAnosInf)

            Dim colvarAnosSup As New TableSchema.TableColumn(schema)
            colvarAnosSup.ColumnName = "AnosSup"
            colvarAnosSup.DataType = DbType.Int32
            colvarAnosSup.MaxLength = 0
            colvarAnosSup.AutoIncrement = False
            colvarAnosSup.IsNullable = True
            colvarAnosSup.IsPrimaryKey = False
            colvarAnosSup.IsForeignKey = False
            colvarAnosSup.IsReadOnly = False

            schema.Columns.Add(colvarAnosSup)

            Dim colvarTempoInf As New TableSchema.TableColumn(schema)
            colvarTempoInf.ColumnName = "TempoInf"
            colvarTempoInf.DataType = DbType.Int32
            colvarTempoInf.MaxLength = 0
            colvarTempoInf.AutoIncrement = False
            colvarTempoInf.IsNullable = True
            colvarTempoInf.IsPrimaryKey = False
            colvarTempoInf.IsForeignKey = False
            colvarTempoInf.IsReadOnly = False

            schema.Columns.Add(colvarTempoInf)

            Dim colvarTempoSup As New TableSchema.TableColumn(schema)
            colvarTempoSup.ColumnName = "TempoSup"
            colvarTempoSup.DataType = DbType.Int32
            colvarTempoSup.MaxLength = 0
            colvarTempoSup.AutoIncrement = False
            colvarTempoSup.IsNullable = True
            colvarTempoSup.IsPrimaryKey = False
            colvarTempoSup.IsForeignKey = False
            colvarTempoSup.IsReadOnly = False

            schema.Columns.Add(colvarTempoSup)

            Dim colvarHoras As New TableSchema.TableColumn(schema)
            colvarHoras.ColumnName = "Horas"
            colvarHoras.DataType = DbType.Int32
            colvarHoras.MaxLength = 0
            colvarHoras.AutoIncrement = False
            colvarHoras.IsNullable = True
            colvarHoras.IsPrimaryKey = False
            colvarHoras.IsForeignKey = False
            colvarHoras.IsReadOnly = False

            schema.Columns.Add(colvarHoras)

            Dim colvarExtra As New TableSchema.TableColumn(schema)
            colvarExtra.ColumnName = "Extra"
            colvarExtra.DataType = DbType.Boolean
            colvarExtra.MaxLength = 0
            colvarExtra.AutoIncrement = False
            colvarExtra.IsNullable = True
            colvarExtra.IsPrimaryKey = False
            colvarExtra.IsForeignKey = False
            colvarExtra.IsReadOnly = False

            schema.Columns.Add(colvarExtra)

            ' ID is the only column that is not nullable, and it is the auto-increment primary
            ' key, so its value is assigned by the database on insert.
            Dim colvarId As New TableSchema.TableColumn(schema)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False

            schema.Columns.Add(colvarId)

            ' BaseSchema is set before registration, so the Schema property returns this table
            ' once the build completes.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("ReducaoHorario", schema)
        End If
    End Sub

#End Region

#Region "Query Accessors"

    ''' <summary>
    ''' Each call returns a new Query bound to the shared schema, so filters added to one query do
    ''' not affect another.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Shared column-name strings used by every property and by LoadByParam callers; note that Id
    ''' maps to the upper-case name ID.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared AnosInf As String = "AnosInf"
        Public Shared AnosSup As String = "AnosSup"
        Public Shared TempoInf As String = "TempoInf"
        Public Shared TempoSup As String = "TempoSup"
        Public Shared Horas As String = "Horas"
        Public Shared Extra As String = "Extra"
        Public Shared Id As String = "ID"

    End Structure

#End Region
#Region "Properties"

    ''' <summary>
    ''' A NULL column reads as 0, so a stored 0 and a missing value look the same here; use
    ''' AnosInfHasValue to tell them apart.
    ''' </summary>
    <XmlAttribute("AnosInf")> _
    Public Property AnosInf() As Integer
        Get
            Dim conventionValue As Integer?
            conventionValue = GetColumnValue(Of Integer?)(Columns.AnosInf)
            Return If(conventionValue Is Nothing, 0, conventionValue)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnosInf, value)
        End Set
    End Property
    ''' <summary>
    ''' Get returns True only when the column is not NULL; Set False writes NULL, while Set True
    ''' writes 0 only if the column is currently NULL. For example, with AnosInf = 5, setting True
    ''' keeps 5, and setting False clears it so AnosInf then reads 0.
    ''' </summary>
    <XmlIgnore()>
    Public Property AnosInfHasValue() As Boolean
        Get
            Dim conventionValue As Integer?
            conventionValue = GetColumnValue(Of Integer?)(Columns.AnosInf)
            Return If(conventionValue Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim conventionValue As Integer?
            conventionValue = GetColumnValue(Of Integer?)(Columns.AnosInf)

            If (Not value) Then
                SetColumnValue(Columns.AnosInf, Nothing)
            Else
                ' Inside the Else branch value is always True, so this only checks whether the
                ' column is NULL and leaves any existing number alone.
                If value AndAlso ((conventionValue Is Nothing)) Then
                    SetColumnValue(Columns.AnosInf, New Integer?(0))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same NULL-to-0 read as AnosInf; assigning any Integer, including 0, makes AnosSupHasValue
    ''' True.
    ''' </summary>
    <XmlAttribute("AnosSup")> _
    Public Property AnosSup() As Integer
        Get
            Dim conventionValue As Integer?
            conventionValue = GetColumnValue(Of Integer?)(Columns.AnosSup)
            Return If(conventionValue Is Nothing, 0, conventionValue)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnosSup, value)
        End Set
    End Property
    <XmlIgnore()>
    Public Property AnosSupHasValue() As Boolean
        Get
            Dim conventionValue As Integer?
            conventionValue = GetColumnValue(Of Integer?)(Columns.AnosSup)
            Return If(conventionValue Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim conventionValue As Integer?
            conventionValue = GetColumnValue(Of Integer?)(Columns.AnosSup)

            If (Not value) Then
                SetColumnValue(Columns.AnosSup, Nothing)
            Else
                If value AndAlso ((conventionValue Is Nothing)) Then
                    SetColumnValue(Columns.AnosSup, New Integer?(0))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL TempoInf reads as 0; check TempoInfHasValue before treating 0 as a stored value.
    ''' </summary>
    <XmlAttribute("TempoInf")> _
    Public Property TempoInf() As Integer
        Get
            Dim conventionValue As Integer?
            conventionValue = GetColumnValue(Of Integer?)(Columns.TempoInf)
            Return If(conventionValue Is Nothing, 0, conventionValue)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TempoInf, value)
        End Set
    End Property
    <XmlIgnore()>
    Public Property TempoInfHasValue() As Boolean
        Get
            Dim conventionValue As Integer?
            conventionValue = GetColumnValue(Of Integer?)(Columns.TempoInf)
            Return If(conventionValue Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim conventionValue As Integer?
            conventionValue = GetColumnValue(Of Integer?)(Columns.TempoInf)

            If (Not value) Then
                SetColumnValue(Columns.TempoInf, Nothing)
            Else
                If value AndAlso ((conventionValue Is Nothing)) Then
                    SetColumnValue(Columns.TempoInf, New Integer?(0))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL TempoSup reads as 0, following the same read and write rules as the other integer
    ''' columns.
    ''' </summary>
    <XmlAttribute("TempoSup")> _
    Public Property TempoSup() As Integer
        Get
            Dim conventionValue As Integer?
            conventionValue = GetColumnValue(Of Integer?)(Columns.TempoSup)
            Return If(conventionValue Is Nothing, 0, conventionValue)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TempoSup, value)
        End Set
    End Property
    <XmlIgnore()>
    Public Property TempoSupHasValue() As Boolean
        Get
            Dim conventionValue As Integer?
            conventionValue = GetColumnValue(Of Integer?)(Columns.TempoSup)
            Return If(conventionValue Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim conventionValue As Integer?
            conventionValue = GetColumnValue(Of Integer?)(Columns.TempoSup)

            If (Not value) Then
                SetColumnValue(Columns.TempoSup, Nothing)
            Else
                If value AndAlso ((conventionValue Is Nothing)) Then
                    SetColumnValue(Columns.TempoSup, New Integer?(0))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL Horas reads as 0; the setter always stores a non-NULL value.
    ''' </summary>
    <XmlAttribute("Horas")> _
    Public Property Horas() As Integer
        Get
            Dim conventionValue As Integer?
            conventionValue = GetColumnValue(Of Integer?)(Columns.Horas)
            Return If(conventionValue Is Nothing, 0, conventionValue)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Horas, value)
        End Set
    End Property
    <XmlIgnore()>
    Public Property HorasHasValue() As Boolean
        Get
            Dim conventionValue As Integer?
            conventionValue = GetColumnValue(Of Integer?)(Columns.Horas)
            Return If(conventionValue Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim conventionValue As Integer?
            conventionValue = GetColumnValue(Of Integer?)(Columns.Horas)

            If (Not value) Then
                SetColumnValue(Columns.Horas, Nothing)
            Else
                If value AndAlso ((conventionValue Is Nothing)) Then
                    SetColumnValue(Columns.Horas, New Integer?(0))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL Extra reads as False, so False is ambiguous without ExtraHasValue.
    ''' </summary>
    <XmlAttribute("Extra")> _
    Public Property Extra() As Boolean
        Get
            Dim conventionValue As Boolean?
            conventionValue = GetColumnValue(Of Boolean?)(Columns.Extra)
            Return If(conventionValue Is Nothing, False, conventionValue)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Extra, value)
        End Set
    End Property
    <XmlIgnore()>
    Public Property ExtraHasValue() As Boolean
        Get
            Dim conventionValue As Boolean?
            conventionValue = GetColumnValue(Of Boolean?)(Columns.Extra)
            Return If(conventionValue Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim conventionValue As Boolean?
            conventionValue = GetColumnValue(Of Boolean?)(Columns.Extra)

            If (Not value) Then
                SetColumnValue(Columns.Extra, Nothing)
            Else
                If value AndAlso ((conventionValue Is Nothing)) Then
                    ' Turning ExtraHasValue on for a NULL column stores False, the Boolean
                    ' counterpart of the 0 used by the integer columns.
                    SetColumnValue(Columns.Extra, New Boolean?(False))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read as a plain Integer instead of Integer?, and there is no HasValue companion, because ID
    ''' is the only column declared not nullable.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id, value)
        End Set
    End Property
#End Region

#Region "Typed Columns"


    ''' <summary>
    ''' Fetched by position, not by name; index 0 is AnosInf only while GetTableSchema adds that
    ''' column first.
    ''' </summary>
    Public Shared ReadOnly Property AnosInfColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property AnosSupColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property TempoInfColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property TempoSupColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property HorasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    ''' <summary>
    ''' Index 5 is Extra, the only Boolean column in the schema.
    ''' </summary>
    Public Shared ReadOnly Property ExtraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            ' Index 6 is ID, the last column added in GetTableSchema.
            Return Schema.Columns(6)
        End Get
    End Property

#End Region
#Region "Insert"
    ''' <summary>
    ''' Creates a new record with SetDefaults applied, sets all six data columns and leaves Id for
    ''' the database to assign on insert; none of the columns can be left NULL through this method.
    ''' </summary>
    Public Shared Sub Insert(ByVal varAnosInf As Integer, ByVal varAnosSup As Integer, ByVal varTempoInf As Integer, ByVal varTempoSup As Integer, ByVal varHoras As Integer, ByVal varExtra As Boolean)
        Dim item As New ReducaoHorario()

        item.AnosInf = varAnosInf

        item.AnosSup = varAnosSup

        item.TempoInf = varTempoInf

        item.TempoSup = varTempoSup

        item.Horas = varHoras

        item.Extra = varExtra

        ' Inside a web request the audit name comes from the request's user; otherwise it comes
        ' from the current thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Update"
    ''' <summary>
    ''' Builds a fresh instance without loading the existing row, so all six data columns of the row
    ''' with ID varId are overwritten with the given values.
    ''' </summary>
    Public Shared Sub Update(ByVal varAnosInf As Integer, ByVal varAnosSup As Integer, ByVal varTempoInf As Integer, ByVal varTempoSup As Integer, ByVal varHoras As Integer, ByVal varExtra As Boolean, ByVal varId As Integer)
        Dim item As New ReducaoHorario()

        item.AnosInf = varAnosInf

        item.AnosSup = varAnosSup

        item.TempoInf = varTempoInf

        item.TempoSup = varTempoSup

        item.Horas = varHoras

        item.Extra = varExtra

        item.Id = varId

        ' Without this step the record would still be marked new by the constructor, and Save
        ' would insert a new row instead of updating row varId.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region
End Class
End Namespace
