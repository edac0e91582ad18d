' Maps the table C_ParametroSecundarioAnoEscolar onto a SubSonic ActiveRecord. The table
' description is built once in shared state, registered with the named provider, and then used by
' every constructor, typed property and query. Each property reads or writes one column by its
' name string from the Columns structure. Nullable columns are paired with HasValue properties so
' callers can tell a stored null from a fallback value. The shared Insert and Update helpers fill
' a fresh instance and save it under the current user's name. A second class is a typed list of
' PermicoesActividadesDia items that can drop, in memory, the items that fail its Equals where
' clauses.
#Region "Using directives"
Imports System
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic


#End Region
Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' Controller class for ParametroSecundarioAnoEscolar
''' </summary>
<System.Serializable()> _
Public Class ParametroSecundarioAnoEscolar
        Inherits ActiveRecord(Of ParametroSecundarioAnoEscolar)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Runs the schema setup first, because SetDefaults and MarkNew work on column definitions that
    ''' must already exist. MarkNew makes a later Save insert a row rather than update one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' Unlike the default constructor, this skips SetDefaults. It calls ForceDefaults only when the
    ''' flag is True, so with False the columns start without defaults, but the record is still
    ''' marked new.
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
    ''' Loads an existing row by primary key. Defaults are applied before the load, and this
    ''' constructor never calls MarkNew, so the record's new or existing state is left to the load.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any column. columnName is a database column name, such as the strings in Columns,
    ''' not a property name.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called by every constructor and by Schema. Repeat calls are cheap, because GetTableSchema
    ''' returns at once when the schema is already initialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema lazily when BaseSchema is still Nothing. This lets the shared column
    ''' accessors and CreateQuery work before any instance has been constructed.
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
    ''' Columns are added in a fixed order, and the shared *Column properties below read them by
    ''' position 0 to 9. Reordering or inserting a column here shifts what those accessors return.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then

            Dim schemaTable As TableSchema.Table
            ' The provider name used here must match the one passed to AddSchema at the end of
            ' this method, or later queries would look up the schema under a different provider.
            schemaTable = New TableSchema.Table("C_ParametroSecundarioAnoEscolar", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schemaTable.Columns = New TableSchema.TableColumnCollection
            schemaTable.SchemaName = "dbo"
            ' The key is auto-incrementing, so the database assigns it on insert. The Insert
            ' helper therefore never sets it.
            Dim colvarPk_ParametroSecundarioAnoEscolar As New TableSchema.TableColumn(schemaTable)
            colvarPk_ParametroSecundarioAnoEscolar.ColumnName = "PK_ParametroSecundarioAnoEscolar"
            colvarPk_ParametroSecundarioAnoEscolar.DataType = DbType.Int32
            colvarPk_ParametroSecundarioAnoEscolar.MaxLength = 0
            colvarPk_ParametroSecundarioAnoEscolar.AutoIncrement = True
            colvarPk_ParametroSecundarioAnoEscolar.IsNullable = False
            colvarPk_ParametroSecundarioAnoEscolar.IsPrimaryKey = True
            colvarPk_ParametroSecundarioAnoEscolar.IsForeignKey = False
            colvarPk_ParametroSecundarioAnoEscolar.IsReadOnly = False
            schemaTable.Columns.Add(colvarPk_ParametroSecundarioAnoEscolar)

            ' Both integer reference columns are nullable and not flagged as foreign keys. Their
            ' properties read a null as 0.
            Dim colvarFk_Parametro As New TableSchema.TableColumn(schemaTable)
            colvarFk_Parametro.ColumnName = "FK_Parametro"
            colvarFk_Parametro.DataType = DbType.Int32
            colvarFk_Parametro.MaxLength = 0
            colvarFk_Parametro.AutoIncrement = False
            colvarFk_Parametro.IsNullable = True
            colvarFk_Parametro.IsPrimaryKey = False
            colvarFk_Parametro.IsForeignKey = False
            colvarFk_Parametro.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Parametro)

            Dim colvarFk_AnoEscolar As New TableSchema.TableColumn(schemaTable)
            colvarFk_AnoEscolar.ColumnName = "FK_AnoEscolar"
            colvarFk_AnoEscolar.DataType = DbType.Int32
            colvarFk_AnoEscolar.MaxLength = 0
            colvarFk_AnoEscolar.AutoIncrement = False
            colvarFk_AnoEscolar.IsNullable = True
            colvarFk_AnoEscolar.IsPrimaryKey = False
            colvarFk_AnoEscolar.IsForeignKey = False
            colvarFk_AnoEscolar.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_AnoEscolar)

            ' A nullable boolean column. The Disponivel property reads a null as False.
            Dim colvarDisponivel As New TableSchema.TableColumn(schemaTable)
            colvarDisponivel.ColumnName = "Disponivel"
            colvarDisponivel.DataType = DbType.Boolean
            colvarDisponivel.MaxLength = 0
            colvarDisponivel.AutoIncrement = False
            colvarDisponivel.IsNullable = True
            colvarDisponivel.IsPrimaryKey = False
            colvarDisponivel.IsForeignKey = False
            colvarDisponivel.IsReadOnly = False
            schemaTable.Columns.Add(colvarDisponivel)

            ' The six audit columns that follow are all nullable. The three name columns are ANSI
            ' strings limited to 250 characters.
            Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As New TableSchema.TableColumn(schemaTable)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As New TableSchema.TableColumn(schemaTable)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarDeletedBy)

            ' BaseSchema is assigned before the schema is registered, so Schema returns this table
            ' from now on.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_ParametroSecundarioAnoEscolar", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Goes through Schema rather than BaseSchema, so building a query also triggers the schema
    ''' setup if it has not run yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' The key is read as a plain Integer.
    ''' </summary>
    <XmlAttribute("Pk_ParametroSecundarioAnoEscolar")>
    Public Property Pk_ParametroSecundarioAnoEscolar As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ParametroSecundarioAnoEscolar)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ParametroSecundarioAnoEscolar, value)
        End Set
    End Property


    ''' <summary>
    ''' A null column reads back as 0, so a stored 0 and a null look the same here. Use
    ''' Fk_ParametroHasValue to tell them apart.
    ''' </summary>
    <XmlAttribute("Fk_Parametro")>
    Public Property Fk_Parametro As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Fk_Parametro).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Parametro, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False writes null. Setting True writes 0 only when the column is currently null, and
    ''' keeps any existing value otherwise. Example: null then True gives 0, while 7 then True stays
    ''' 7.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_ParametroHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Fk_Parametro).HasValue
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Fk_Parametro, Nothing)
            ElseIf value And Not GetColumnValue(Of Integer?)(Columns.Fk_Parametro).HasValue Then
                SetColumnValue(Columns.Fk_Parametro, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same rule as Fk_Parametro: a null column reads back as 0.
    ''' </summary>
    <XmlAttribute("Fk_AnoEscolar")>
    Public Property Fk_AnoEscolar As Integer
        Get
            Return GetColumnValue(Of Integer?)(Columns.Fk_AnoEscolar).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_AnoEscolar, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears the column to null. Setting True fills in 0 only when the column is
    ''' null, and leaves an existing value alone.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_AnoEscolarHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Fk_AnoEscolar).HasValue
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Fk_AnoEscolar, Nothing)
            ElseIf value And Not GetColumnValue(Of Integer?)(Columns.Fk_AnoEscolar).HasValue Then
                SetColumnValue(Columns.Fk_AnoEscolar, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null column reads as False, so only DisponivelHasValue shows whether the flag was ever
    ''' stored.
    ''' </summary>
    <XmlAttribute("Disponivel")>
    Public Property Disponivel As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.Disponivel).GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Disponivel, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null column writes False. Setting True on a column that already has a
    ''' value changes nothing.
    ''' </summary>
    <XmlIgnore()>
    Public Property DisponivelHasValue() As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.Disponivel).HasValue
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Disponivel, Nothing)
            ElseIf value And Not GetColumnValue(Of Boolean?)(Columns.Disponivel).HasValue Then
                SetColumnValue(Columns.Disponivel, False)
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null reads back as the fixed DateTime built here, so a null and that exact stored value
    ''' cannot be told apart without CreatedOnHasValue.
    ''' </summary>
    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn As DateTime
        Get
            Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null column stores the same fixed fallback DateTime that the getter
    ''' returns for a null.
    ''' </summary>
    <XmlIgnore()>
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    ''' <summary>
    ''' The string columns have no HasValue pair. A null column comes back as Nothing.
    ''' </summary>
    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    ''' <summary>
    ''' Uses the same fallback DateTime on null as CreatedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn As DateTime
        Get
            Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears the column to null. Setting True on a null column stores the fallback
    ''' DateTime.
    ''' </summary>
    <XmlIgnore()>
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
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
    ''' <summary>
    ''' Uses the same fallback DateTime on null. Check DeletedOnHasValue before treating the value
    ''' as real.
    ''' </summary>
    <XmlAttribute("DeletedOn")>
    Public Property DeletedOn As DateTime
        Get
            Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False clears the column to null. Setting True on a null column stores the fallback
    ''' DateTime.
    ''' </summary>
    <XmlIgnore()>
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue Then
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


#Region "Shared Insert Helper"
    ''' <summary>
    ''' Uses the default constructor, so the item is marked new and Save inserts it, with the key
    ''' left to the database. Every nullable non-string column gets a concrete value because the
    ''' parameters are value types. That means this helper cannot store null in those columns, only
    ''' in the string ones.
    ''' </summary>
    Public Shared Sub Insert(varFk_Parametro As Integer, varFk_AnoEscolar As Integer, varDisponivel As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        Dim item As New ParametroSecundarioAnoEscolar()

        item.Fk_Parametro = varFk_Parametro

        item.Fk_AnoEscolar = varFk_AnoEscolar

        item.Disponivel = varDisponivel

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy


        ' Inside a web request the audit user name comes from the request's user. Otherwise it
        ' comes from the thread's current principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


#End Region

#Region "Shared Update Helper"
    ''' <summary>
    ''' Does not load the row first. It builds a new instance, sets every column including the key,
    ''' and saves. This overwrites all columns of the row with that key with the given values, and
    ''' none of the non-string columns can be set to null this way.
    ''' </summary>
    Public Shared Sub Update(varPk_ParametroSecundarioAnoEscolar As Integer, varFk_Parametro As Integer, varFk_AnoEscolar As Integer, varDisponivel As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        Dim item As New ParametroSecundarioAnoEscolar()

        item.Pk_ParametroSecundarioAnoEscolar = varPk_ParametroSecundarioAnoEscolar

        item.Fk_Parametro = varFk_Parametro

        item.Fk_AnoEscolar = varFk_AnoEscolar

        item.Disponivel = varDisponivel

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' The default constructor called MarkNew. Without this line Save would insert a new row
        ' instead of updating the one identified by varPk_ParametroSecundarioAnoEscolar.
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
    ''' Each of these accessors depends on the add order in GetTableSchema. For example, index 0 is
    ''' the key column because it is the first one added there.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ParametroSecundarioAnoEscolarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_ParametroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_AnoEscolarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    Public Shared ReadOnly Property DisponivelColumn() As TableSchema.TableColumn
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
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    ''' <summary>
    ''' These strings must match the ColumnName values in GetTableSchema exactly. The property
    ''' getters and setters pass them to GetColumnValue and SetColumnValue, so a mismatch would
    ''' address a different or missing column.
    ''' </summary>
    Public Structure Columns

        Dim x As Integer

        Public Shared Pk_ParametroSecundarioAnoEscolar As String = "PK_ParametroSecundarioAnoEscolar"
        Public Shared Fk_Parametro As String = "FK_Parametro"
        Public Shared Fk_AnoEscolar As String = "FK_AnoEscolar"
        Public Shared Disponivel As String = "Disponivel"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"

    End Structure
#End Region

End Class
''' <summary>
''' Creates a strongly typed collection of PermicoesActividadesDia items
''' </summary>
<Serializable()> _
Public Class PermicoesActividadesDiaCollection
    Inherits ActiveList(Of PermicoesActividadesDia, PermicoesActividadesDiaCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Walks the list from the end, so removing the current item never shifts an item that has not
    ''' been visited yet. Each item is checked against every where clause in turn. Only Equals
    ''' comparisons can remove an item; any other comparison kind never causes a removal. The list
    ''' is changed in place.
    ''' </summary>
    Public Function Filter() As PermicoesActividadesDiaCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As PermicoesActividadesDia = Me(i)
            For Each wh As Where In wheres
                Dim shouldRemove As Boolean = False
                ' The clause's ColumnName is looked up as a .NET property name on the item's
                ' runtime type. The default GetProperty lookup is case-sensitive and matches only
                ' public properties.
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case wh.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares the boxed values, including their types. An
                            ' Integer 5 property equals an Integer 5 parameter, but not a Long 5
                            ' parameter, so that item would be removed.
                            If Not Object.Equals(val, wh.ParameterValue) Then
                                shouldRemove = True
                            End If
                    End Select
                End If
                ' The first failing clause removes the item and leaves the inner loop, so each
                ' item is removed at most once and later clauses are not checked.
                If shouldRemove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next wh
        Next i
        ' Returns the same, now filtered, list so calls can be chained.
        Return Me
    End Function

End Class
End Namespace
