' Maps the VencimentosAnosCivis table of the "SubSonicProviderVencimentosP" data provider onto a
' SubSonic ActiveRecord class, VencimentosAnosCivi, and a typed ActiveList collection.
' GetTableSchema builds the column definitions once, stores them in BaseSchema and registers them
' with the provider. Every constructor, the Schema property and CreateQuery go through
' SetSQLProps, so the schema exists before any column value is read or written. Properties read
' and write values by column name through the Columns structure, and each nullable column also
' gets a HasValue companion that tells NULL apart from a default value. The shared Insert and
' Update build a record from arguments and save it under the current web or thread user name.
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALVENC

''' <summary>
''' Strongly-typed collection for the VencimentosAnosCivi class.
''' </summary>
<Serializable()> _
Public Class VencimentosAnosCiviCollection
    Inherits ActiveList(Of VencimentosAnosCivi, VencimentosAnosCiviCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>VencimentosAnosCiviCollection</returns>
    Public Function Filter() As VencimentosAnosCiviCollection
        ' Walks from the last index down so that removing an item does not shift the positions of
        ' items not yet visited; with three items, removing index 2 leaves indices 1 and 0 where
        ' they were.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosAnosCivi = Me(i)
            ' Each condition in the inherited wheres list is checked against the item, and the
            ' item is dropped as soon as one condition fails, so the conditions act together as a
            ' logical AND.
            For Each column As SubSonic.Where In wheres
                Dim remove As Boolean = False
                ' Finds the record property named by the condition's column, ignoring case, so a
                ' condition on column "ID" resolves to property Id; the condition's column name
                ' must match a property name of the record class.
                Dim propInfo As Reflection.PropertyInfo = item.GetType().GetProperty(column.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                    Dim val = propInfo.GetValue(item, Nothing)
                    ' Only Comparison.Equals is evaluated here; a condition with any other
                    ' comparison leaves remove False and so never takes an item out.
                    Select Case column.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares the boxed values including their types, so a
                            ' Short 2016 read from Ano does not equal an Integer 2016 parameter
                            ' and that item would be removed.
                            If Not Object.Equals(val, column.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    ' Once the item is gone, Exit For skips its remaining conditions and the outer
                    ' loop moves on to the next lower index.
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' The same instance is returned after being filtered in place, so the call can be chained,
        ' but the removed items are no longer in this list.
        Return Me
    End Function
End Class

''' <summary>
''' An ActiveRecord class which wraps the VencimentosAnosCivis table.
''' </summary>
<Serializable()> _
Public Class VencimentosAnosCivi
    Inherits ActiveRecord(Of VencimentosAnosCivi)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' A new record: schema ensured, column defaults applied through SetDefaults, then MarkNew so a
    ''' later Save inserts a row instead of updating one.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With True, ForceDefaults applies the defaults; with False no defaults are applied at all,
    ''' unlike the parameterless constructor, but the record is still marked new.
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
    ''' Applies defaults first and then loads the row whose primary key, ID, equals keyID; MarkNew
    ''' is not called on this path.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any column name and value, for example Columns.AnoLectivo with a text value;
    ''' defaults are set first and then overwritten by what is loaded.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared so that the Schema property can call it without an instance; it only delegates to
    ''' GetTableSchema, which does nothing once the schema is initialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema on first use when BaseSchema is still Nothing, so the typed column
    ''' properties and CreateQuery work even before any record has been created.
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
    ''' Column order matters: the columns are added as Ano 0, Activo 1, ID 2, AnoLectivoActivo 3,
    ''' AnoLectivo 4, CreatedOn 5, CreatedBy 6, ModifiedOn 7, ModifiedBy 8, DeletedOn 9, DeletedBy
    ''' 10, MaximoDiasRegistoBio 11, and the typed column properties read them by these indices.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosAnosCivis", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Ano is nullable, so its property reads through Nullable(Of Short) and has an
            ' AnoHasValue companion.
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int16
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            schema.Columns.Add(colvarAno)

            Dim colvarActivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Activo is the only non-key column that is not nullable, so its property reads a
            ' plain Boolean and has no HasValue companion.
            colvarActivo.ColumnName = "Activo"
            colvarActivo.DataType = DbType.Boolean
            colvarActivo.MaxLength = 0
            colvarActivo.AutoIncrement = False
            colvarActivo.IsNullable = False
            colvarActivo.IsPrimaryKey = False
            colvarActivo.IsForeignKey = False
            colvarActivo.IsReadOnly = False
            schema.Columns.Add(colvarActivo)

            Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' ID is the only primary key and is auto-incremented, so Insert leaves it to the
            ' database while Update must supply it to pick the row.
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False
            schema.Columns.Add(colvarId)

            Dim colvarAnoLectivoActivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLectivoActivo.ColumnName = "AnoLectivoActivo"
            colvarAnoLectivoActivo.DataType = DbType.Boolean
            colvarAnoLectivoActivo.MaxLength = 0
            colvarAnoLectivoActivo.AutoIncrement = False
            colvarAnoLectivoActivo.IsNullable = True
            colvarAnoLectivoActivo.IsPrimaryKey = False
            colvarAnoLectivoActivo.IsForeignKey = False
            colvarAnoLectivoActivo.IsReadOnly = False
            schema.Columns.Add(colvarAnoLectivoActivo)

            Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            ' Non-Unicode text of at most 50 characters.
            colvarAnoLectivo.DataType = DbType.AnsiString
            colvarAnoLectivo.MaxLength = 50
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = True
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False
            schema.Columns.Add(colvarAnoLectivo)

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
            colvarCreatedBy.MaxLength = 100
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
            colvarModifiedBy.MaxLength = 100
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 100
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schema.Columns.Add(colvarDeletedBy)

            Dim colvarMaximoDiasRegistoBio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMaximoDiasRegistoBio.ColumnName = "MaximoDiasRegistoBio"
            colvarMaximoDiasRegistoBio.DataType = DbType.Int32
            colvarMaximoDiasRegistoBio.MaxLength = 0
            colvarMaximoDiasRegistoBio.AutoIncrement = False
            colvarMaximoDiasRegistoBio.IsNullable = True
            colvarMaximoDiasRegistoBio.IsPrimaryKey = False
            colvarMaximoDiasRegistoBio.IsForeignKey = False
            colvarMaximoDiasRegistoBio.IsReadOnly = False
            schema.Columns.Add(colvarMaximoDiasRegistoBio)

            ' Assigning BaseSchema makes the Schema property stop calling SetSQLProps on later
            ' reads.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencimentosAnosCivis", schema)
        End If
    End Sub

#End Region


#Region "Query Accessor"
    ''' <summary>
    ''' Reads Schema rather than BaseSchema so the table definition is built before the query is
    ''' created.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' A NULL Ano reads back as 0 through GetValueOrDefault, so 0 alone cannot tell NULL from a
    ''' stored 0; AnoHasValue tells them apart.
    ''' </summary>
    <XmlAttribute("Ano")> _
    Public Property Ano() As Short
        Get
            Return GetColumnValue(Of Nullable(Of Short))(Columns.Ano).GetValueOrDefault()
        End Get
        Set(ByVal Value As Short)
            ' The setter always stores a non-null value; the only way to store NULL is AnoHasValue
            ' = False.
            SetColumnValue(Columns.Ano, Value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this helper out of XML serialization, where only the column properties
    ''' appear as attributes.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoHasValue() As Boolean
        Get
            Dim hasValue = If(Me.GetColumnValue(Of Nullable(Of Short))(Columns.Ano) Is Nothing, False, True)
            Return hasValue
        End Get
        Set(ByVal Value As Boolean)
            Dim current As Nullable(Of Short) = GetColumnValue(Of Nullable(Of Short))(Columns.Ano)
            ' False clears the column to NULL; True writes 0 only when the column is currently
            ' NULL, so Ano 2016 stays 2016 while a NULL Ano becomes 0.
            If Not value Then
                SetColumnValue(Columns.Ano, Nothing)
            Else
                If value And Not current.HasValue Then
                    SetColumnValue(Columns.Ano, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Activo")> _
    Public Property Activo() As Boolean
        Get
            ' Read directly as Boolean because the column is declared not nullable.
            Return GetColumnValue(Of Boolean)(Columns.Activo)
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.Activo, Value)
        End Set
    End Property

    ''' <summary>
    ''' The XML attribute is named "Id" while the table column is "ID", which Columns.Id holds.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal Value As Integer)
            ' Setting Id is how Update points the saved record at an existing row.
            SetColumnValue(Columns.Id, Value)
        End Set
    End Property

    <XmlAttribute("AnoLectivoActivo")> _
    Public Property AnoLectivoActivo() As Boolean
        Get
            ' A NULL AnoLectivoActivo reads as False; use AnoLectivoActivoHasValue to tell NULL
            ' from a stored False.
            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.AnoLectivoActivo).GetValueOrDefault()
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.AnoLectivoActivo, Value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoLectivoActivoHasValue() As Boolean
        Get
            Dim hasValue = If(Me.GetColumnValue(Of Nullable(Of Boolean))(Columns.AnoLectivoActivo) Is Nothing, False, True)
            Return hasValue
        End Get
        Set(ByVal Value As Boolean)
            Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AnoLectivoActivo)
            ' Same pattern as AnoHasValue: False stores NULL, True stores False only when the
            ' column is NULL.
            If Not value Then
                SetColumnValue(Columns.AnoLectivoActivo, Nothing)
            Else
                If value And Not current.HasValue Then
                    SetColumnValue(Columns.AnoLectivoActivo, False)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As String
        Get
            ' Plain String, so NULL reads back as Nothing and needs no HasValue companion.
            Return GetColumnValue(Of String)(Columns.AnoLectivo)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.AnoLectivo, Value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A NULL CreatedOn reads back as the fixed DateTime built on this line instead of
            ' failing.
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal Value As DateTime)
            SetColumnValue(Columns.CreatedOn, Value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim hasValue = If(Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing, False, True)
            Return hasValue
        End Get
        Set(ByVal Value As Boolean)
            Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            ' True fills in the same fixed DateTime the getter uses for NULL, so afterwards the
            ' getter returns the same value as before but CreatedOnHasValue reports True.
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value And Not current.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.CreatedBy, Value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Same NULL handling as CreatedOn: NULL reads as the fixed DateTime built here.
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal Value As DateTime)
            SetColumnValue(Columns.ModifiedOn, Value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim hasValue = If(Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing, False, True)
            Return hasValue
        End Get
        Set(ByVal Value As Boolean)
            Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            ' False stores NULL in ModifiedOn; True fills the getter's fixed DateTime only when
            ' the column is NULL.
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And Not current.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.ModifiedBy, Value)
        End Set
    End Property

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            ' Same NULL handling as CreatedOn; DeletedOnHasValue tells a NULL DeletedOn from a
            ' stored one.
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal Value As DateTime)
            SetColumnValue(Columns.DeletedOn, Value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Dim hasValue = If(Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing, False, True)
            Return hasValue
        End Get
        Set(ByVal Value As Boolean)
            Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            ' False stores NULL in DeletedOn; True fills the getter's fixed DateTime only when the
            ' column is NULL.
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            Else
                If value And Not current.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.DeletedBy, Value)
        End Set
    End Property

    <XmlAttribute("MaximoDiasRegistoBio")> _
    Public Property MaximoDiasRegistoBio() As Integer
        Get
            ' A NULL MaximoDiasRegistoBio reads back as 0.
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.MaximoDiasRegistoBio).GetValueOrDefault()
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.MaximoDiasRegistoBio, Value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property MaximoDiasRegistoBioHasValue() As Boolean
        Get
            Dim hasValue = If(Me.GetColumnValue(Of Nullable(Of Integer))(Columns.MaximoDiasRegistoBio) Is Nothing, False, True)
            Return hasValue
        End Get
        Set(ByVal Value As Boolean)
            Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.MaximoDiasRegistoBio)
            ' False stores NULL; True writes 0 only when the column is currently NULL.
            If Not value Then
                SetColumnValue(Columns.MaximoDiasRegistoBio, Nothing)
            Else
                If value And Not current.HasValue Then
                    SetColumnValue(Columns.MaximoDiasRegistoBio, 0)
                End If
            End If
        End Set
    End Property


#End Region


#Region "Shared Methods"
    ''' <summary>
    ''' Creates a record through the parameterless constructor, so it is marked new, and sets every
    ''' column except the auto-incremented ID; each nullable column gets a non-null value, so
    ''' DeletedOn, for example, stores whatever DateTime is passed and never NULL.
    ''' </summary>
    Public Overloads Shared Sub Insert(ByVal varAno As Short, ByVal varActivo As Boolean, ByVal varAnoLectivoActivo As Boolean, ByVal varAnoLectivo As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varMaximoDiasRegistoBio As Integer)
        Dim item As New VencimentosAnosCivi()

        item.Ano = varAno

        item.Activo = varActivo

        item.AnoLectivoActivo = varAnoLectivoActivo

        item.AnoLectivo = varAnoLectivo

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        item.MaximoDiasRegistoBio = varMaximoDiasRegistoBio

        ' Inside a web request the request user's name is passed to Save; otherwise the current
        ' thread principal's identity name is used.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Does not load the existing row: it builds a record from the arguments, including ID, and
    ''' saves it as an update, so every column of the row with that ID is overwritten with the
    ''' supplied values.
    ''' </summary>
    Public Overloads Shared Sub Update(ByVal varAno As Short, ByVal varActivo As Boolean, ByVal varId As Integer, ByVal varAnoLectivoActivo As Boolean, ByVal varAnoLectivo As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varMaximoDiasRegistoBio As Integer)
        Dim item As New VencimentosAnosCivi()

        item.Ano = varAno

        item.Activo = varActivo

        item.Id = varId

        item.AnoLectivoActivo = varAnoLectivoActivo

        item.AnoLectivo = varAnoLectivo

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        item.MaximoDiasRegistoBio = varMaximoDiasRegistoBio

        ' Without this the MarkNew from the parameterless constructor would make Save insert a new
        ' row instead of updating row varId.
        item.IsNew = False

        ' The acting user name is chosen the same way as in Insert.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region


#Region "Typed Columns"

    ''' <summary>
    ''' Each typed column is read by position in Schema.Columns, so these indices must follow the
    ''' add order in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property ActivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            ' Index 2 is the ID primary key column.
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoActivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property MaximoDiasRegistoBioColumn() As TableSchema.TableColumn
        Get
            ' Index 11 is the last column added, MaximoDiasRegistoBio.
            Return Schema.Columns(11)
        End Get
    End Property

#End Region


#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names the properties pass to GetColumnValue and SetColumnValue; each value
    ''' must equal the ColumnName given in GetTableSchema.
    ''' </summary>
    Public Structure Columns

        Dim x As Integer
        Public Shared Ano As String = "Ano"
        Public Shared Activo As String = "Activo"
        ''' <summary>
        ''' The property is named Id but the table column is "ID".
        ''' </summary>
        Public Shared Id As String = "ID"
        Public Shared AnoLectivoActivo As String = "AnoLectivoActivo"
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        Public Shared MaximoDiasRegistoBio As String = "MaximoDiasRegistoBio"
    End Structure
#End Region

End Class
End Namespace
