' Maps the T_TipoCircuito table to an ActiveRecord entity and supplies a typed list of those
' entities. TipoCircuito builds its six-column schema once and registers it with the
' SubSonicProviderGallerex provider. It exposes each column through properties, typed column
' accessors and the shared Insert and Update methods, which save under the current user's name.
' DetalhesCircuitoRecords follows the Fk_TipoCircuito link to load the related DetalhesCircuito
' rows for this record's key. TipoCircuitoCollection adds Filter, which uses reflection to trim
' already loaded items in memory against the list's where conditions.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the TipoCircuito class.
''' </summary>
<Serializable()> _
Public Class TipoCircuitoCollection
    Inherits ActiveList(Of TipoCircuito, TipoCircuitoCollection)
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Removes, in memory, every item that fails an equality condition in wheres and returns the
    ''' same list rather than a copy; no database query is made.
    ''' </summary>
    Public Function Filter() As TipoCircuitoCollection
        ' Walks backwards so that removing an item does not shift the indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As TipoCircuito = Me(i)
            For Each w As Where In wheres
                Dim bln As Boolean = False
                Dim val As Object
                ' The property lookup uses the default case-sensitive public search, so a
                ' condition's ColumnName must match a property name exactly, for example
                ' Pk_TipoCircuito.
                Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(w.ColumnName)
                If pi.CanRead Then
                    val = pi.GetValue(item, Nothing)
                    ' Only Equals comparisons can remove an item; any other comparison leaves bln
                    ' False and the item stays.
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares boxed values by type as well as value. An
                            ' Integer 3 property tested against a Long 3 parameter therefore
                            ' counts as a mismatch, and the item is removed.
                            If Not Object.Equals(val, w.ParameterValue) Then bln = True
                    End Select
                End If
                If bln Then
                    Me.Remove(item)
                    ' One failed condition is enough to drop the item, so the remaining conditions
                    ' are not checked.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the T_TipoCircuito table.
''' </summary>
<Serializable()> _
Public Class TipoCircuito

    Inherits ActiveRecord(Of TipoCircuito)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' The schema is built before SetDefaults and MarkNew, so defaults apply to a ready column list
    ''' and the next Save inserts.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub


    'Moved from the Init Method
    Public Sub New(useDatabaseDefaults As Boolean)
        ' SetDefaults is skipped here; ForceDefaults runs only when useDatabaseDefaults is True.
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
    ''' Loads by primary key without marking the record new.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema on first shared access, for example when CreateQuery is called
            ' before any instance exists.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If

            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' The schema is built only once; later calls reuse the registered table.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As TableSchema.Table
            schema = New TableSchema.Table("T_TipoCircuito", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))


            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPk_TipoCircuito As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

            colvarPk_TipoCircuito.ColumnName = "Pk_TipoCircuito"
            colvarPk_TipoCircuito.DataType = DbType.Int32
            colvarPk_TipoCircuito.MaxLength = 0
            colvarPk_TipoCircuito.AutoIncrement = True
            colvarPk_TipoCircuito.IsNullable = False
            colvarPk_TipoCircuito.IsPrimaryKey = True
            colvarPk_TipoCircuito.IsForeignKey = False
            colvarPk_TipoCircuito.IsReadOnly = False

            ' The Add order fixes the indexes used by the typed column accessors: key 0,
            ' NomeCircuito 1, CreatedOn 2, ModifiedOn 3, CreatedBy 4, ModifiedBy 5. This differs
            ' from TipoCantina, where CreatedBy comes before ModifiedOn.
            schema.Columns.Add(colvarPk_TipoCircuito)

            Dim colvarNomeCircuito As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

            colvarNomeCircuito.ColumnName = "NomeCircuito"
            colvarNomeCircuito.DataType = DbType.AnsiString
            colvarNomeCircuito.MaxLength = 200
            colvarNomeCircuito.AutoIncrement = False
            ' NomeCircuito is required (not nullable) and holds up to 200 non-Unicode characters.
            colvarNomeCircuito.IsNullable = False
            colvarNomeCircuito.IsPrimaryKey = False
            colvarNomeCircuito.IsForeignKey = False
            colvarNomeCircuito.IsReadOnly = False

            schema.Columns.Add(colvarNomeCircuito)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = False
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            ' Both date columns are non-nullable and record the database default expression
            ' getdate(), which is the SQL Server current date and time.
            colvarCreatedOn.DefaultSetting = "(getdate())"

            schema.Columns.Add(colvarCreatedOn)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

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

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)

            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schema.Columns.Add(colvarModifiedBy)

            ' BaseSchema is set before the provider registration, which makes the table visible to
            ' Schema and to queries by name.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("T_TipoCircuito", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    <XmlAttribute("Pk_TipoCircuito")>
    Public Property Pk_TipoCircuito As Integer
        Get
            ' Read as a plain Integer because the key cannot be null.
            Return GetColumnValue(Of Integer)(Columns.Pk_TipoCircuito)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_TipoCircuito, value)
        End Set
    End Property

    <XmlAttribute("NomeCircuito")>
    Public Property NomeCircuito As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeCircuito)
        End Get
        Set(value As String)
            SetColumnValue(Columns.NomeCircuito, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn As DateTime
        Get
            ' The dates are read as non-nullable DateTime because the schema marks both columns
            ' not nullable, so there is no HasValue pair here, unlike in TipoCantina.
            Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region

#Region "PrimaryKey Methods"

    Public Function DetalhesCircuitoRecords() As DetalhesCircuitoCollection
        ' Builds a new collection filtered on Fk_TipoCircuito equal to this record's current
        ' Pk_TipoCircuito and loads it from the database on every call.
        Return New DetalhesCircuitoCollection().Where(DetalhesCircuito.Columns.Fk_TipoCircuito, Pk_TipoCircuito).Load()
    End Function

#End Region

#Region "ObjectDataSource support"

    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(varNomeCircuito As String, varCreatedOn As DateTime, varModifiedOn As DateTime, varCreatedBy As String, varModifiedBy As String)
        ' Creates a new, unsaved record; Save inserts it and the database assigns Pk_TipoCircuito.
        Dim item As New TipoCircuito()
        item.NomeCircuito = varNomeCircuito

        item.CreatedOn = varCreatedOn

        item.ModifiedOn = varModifiedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedBy = varModifiedBy

        ' Uses the web request's user name when a request exists, otherwise the thread principal's
        ' name.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(varPk_TipoCircuito As Integer, varNomeCircuito As String, varCreatedOn As DateTime, varModifiedOn As DateTime, varCreatedBy As String, varModifiedBy As String)
        ' The record is not loaded from the database, so all columns take the passed values. IsNew
        ' is then cleared so that Save updates the row with key varPk_TipoCircuito.
        Dim item As New TipoCircuito()
        item.Pk_TipoCircuito = varPk_TipoCircuito

        item.NomeCircuito = varNomeCircuito

        item.CreatedOn = varCreatedOn

        item.ModifiedOn = varModifiedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedBy = varModifiedBy

        item.IsNew = False

        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_TipoCircuitoColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is the first column added in GetTableSchema, and each accessor below follows
            ' that Add order.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property NomeCircuitoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns

        ''' <summary>
        ''' Visual Basic requires a structure to declare an instance member; this field exists only
        ''' to meet that rule.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These names must match the ColumnName strings in GetTableSchema. They feed
        ''' GetColumnValue, SetColumnValue and where conditions such as the one in
        ''' DetalhesCircuitoRecords.
        ''' </summary>
        Public Shared Pk_TipoCircuito As String = "Pk_TipoCircuito"
        Public Shared NomeCircuito As String = "NomeCircuito"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region

    Public Sub SetPKValues()

    End Sub
    ''' <summary>
    ''' Saves only this record, with no user name passed; related DetalhesCircuito rows are not
    ''' saved here.
    ''' </summary>
    Public Sub DeepSave()
        Save()

    End Sub
End Class
End Namespace
