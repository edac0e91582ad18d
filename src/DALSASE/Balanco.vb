' Defines a SubSonic ActiveRecord for the E_Balanco table together with a typed list of such
' records. Balanco's constructors and static accessors build its six-column schema once, keep it
' in BaseSchema and register it with the SubSonicProviderGallerex provider. Its properties read
' and write columns by the names held in Columns. Nullable Integer and DateTime columns read as 0
' or 1 January 1900 when null and have HasValue flags. BalancoCollection.Filter narrows an already
' loaded list in memory by checking its where criteria against those properties through
' reflection.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' Strongly-typed collection for the Balanco class.
    ''' </summary>
    <Serializable()>
    Public Class BalancoCollection
        Inherits ActiveList(Of Balanco, BalancoCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>BalancoCollection</returns>
        Public Function Filter() As BalancoCollection
            ' Walks from the last index down to 0, so removing item i leaves the indices still to
            ' visit unchanged. Example: with four items where items 1 and 2 fail, 2 is removed and
            ' then 1, leaving the original 0 and 3.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Balanco = Me(i)
                ' An item stays only if every criterion passes, so criteria combine as AND. With
                ' no criteria in wheres, nothing is removed.
                For Each column As SubSonic.Where In Me.wheres
                    Dim remove__1 As Boolean = False
                    ' ColumnName must match a public property name of Balanco, ignoring case,
                    ' because GetProperty is called with IgnoreCase. The PK_ and FK_ names in
                    ' Columns differ only in case from the property names, so they match too.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(column.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        ' The value comes through the property getter, not the raw column. A null
                        ' FK_AnoEconomicoTrimestre therefore compares as 0 and a null date as 1
                        ' January 1900, so a where on 0 keeps rows whose column is null.
                        Dim compareTo As Object = pi.GetValue(item, Nothing)
                        ' Only Comparison.Equals is handled. Any other comparison falls through
                        ' without setting remove__1, so such a criterion keeps every item.
                        Select Case column.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals on boxed values needs matching types: an Integer 3
                                ' property equals an Integer 3 parameter, but not a Long 3 or the
                                ' string "3". Such a mismatch removes the item.
                                If Not Object.Equals(compareTo, column.ParameterValue) Then
                                    remove__1 = True
                                End If
                                ' to add more just make a new Case and write your filter
                                ' and don't forget to set the remove flag
                        End Select
                    End If

                    ' Once an item is removed, Exit For skips its remaining criteria. Without it,
                    ' a second failing criterion would try to remove an item no longer in the
                    ' list.
                    If remove__1 Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns the same instance it changed, so the caller's collection is narrowed in
            ' place rather than copied.
            Return Me
        End Function

    End Class

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the E_Balanco table.
    ''' </summary>
    <Serializable()>
    Public Class Balanco
        Inherits ActiveRecord(Of Balanco)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Blank record marked new. The schema is built before defaults are applied, as in every
        ''' constructor here.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Skips SetDefaults; ForceDefaults runs only when useDatabaseDefaults is True, and the
        ''' record is marked new either way.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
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
        ''' Loads the E_Balanco row whose PK_Balanco equals keyID; MarkNew is not called on this
        ''' path.
        ''' </summary>
        Public Sub New(keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by any column, for example Columns.Fk_AnoEconomicoTrimestre with value 4. Pass one
        ''' of the names in Columns.
        ''' </summary>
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

        ''' <summary>
        ''' The first static read builds and registers the schema, so typed columns and CreateQuery
        ''' work before any Balanco exists.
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
            ' Runs once for the type. The Add order below gives PK_Balanco index 0 through
            ' ModifiedBy index 5, the positions the typed column properties read.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tblSchema As New TableSchema.Table("E_Balanco", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                tblSchema.Columns = New TableSchema.TableColumnCollection()
                tblSchema.SchemaName = "dbo"
                'columns

                Dim colvarPk_Balanco As New TableSchema.TableColumn(tblSchema)
                ' Identity key that cannot be null. Insert leaves it unset, and Update sets it to
                ' identify the row.
                colvarPk_Balanco.ColumnName = "PK_Balanco"
                colvarPk_Balanco.DataType = DbType.Int32
                colvarPk_Balanco.MaxLength = 0
                colvarPk_Balanco.AutoIncrement = True
                colvarPk_Balanco.IsNullable = False
                colvarPk_Balanco.IsPrimaryKey = True
                colvarPk_Balanco.IsForeignKey = False
                colvarPk_Balanco.IsReadOnly = False

                tblSchema.Columns.Add(colvarPk_Balanco)

                Dim colvarFk_AnoEconomicoTrimestre As New TableSchema.TableColumn(tblSchema)
                ' Nullable Int32; through Fk_AnoEconomicoTrimestre a null reads as 0, and the
                ' HasValue flag tells the two apart.
                colvarFk_AnoEconomicoTrimestre.ColumnName = "FK_AnoEconomicoTrimestre"
                colvarFk_AnoEconomicoTrimestre.DataType = DbType.Int32
                colvarFk_AnoEconomicoTrimestre.MaxLength = 0
                colvarFk_AnoEconomicoTrimestre.AutoIncrement = False
                colvarFk_AnoEconomicoTrimestre.IsNullable = True
                colvarFk_AnoEconomicoTrimestre.IsPrimaryKey = False
                colvarFk_AnoEconomicoTrimestre.IsForeignKey = False
                colvarFk_AnoEconomicoTrimestre.IsReadOnly = False

                tblSchema.Columns.Add(colvarFk_AnoEconomicoTrimestre)

                Dim colvarCreatedOn As New TableSchema.TableColumn(tblSchema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False

                tblSchema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(tblSchema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                ' AnsiString of at most 50 characters, the same limit as ModifiedBy.
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False

                tblSchema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(tblSchema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False

                tblSchema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(tblSchema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                tblSchema.Columns.Add(colvarModifiedBy)

                ' The table object is kept on the class and registered with the
                ' SubSonicProviderGallerex provider under the table name, so provider queries use
                ' these same columns.
                BaseSchema = tblSchema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("E_Balanco", tblSchema)
            End If
        End Sub

        ''' <summary>
        ''' Builds the Query on Schema, so the table definition exists before the query is created.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' The XML attribute uses the property spelling Pk_Balanco, not the database name
        ''' PK_Balanco.
        ''' </summary>
        <XmlAttribute("Pk_Balanco")> _
        Public Property Pk_Balanco() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Balanco)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_Balanco, value)
            End Set
        End Property

        <XmlAttribute("Fk_AnoEconomicoTrimestre")> _
        Public Property Fk_AnoEconomicoTrimestre() As Integer
            Get
                ' Null is turned into 0 here, so 0 and null look alike unless
                ' Fk_AnoEconomicoTrimestreHasValue is checked.
                Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AnoEconomicoTrimestre)
                If (Not tmp.HasValue) Then
                    Return 0
                Else
                    Return tmp.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_AnoEconomicoTrimestre, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_AnoEconomicoTrimestreHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_AnoEconomicoTrimestre).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' False writes null. True writes 0 only when the column is null, so a stored 3
                ' stays 3, while null becomes 0 with HasValue now True.
                Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AnoEconomicoTrimestre)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_AnoEconomicoTrimestre, Nothing)
                ElseIf (value And (Not tmp.HasValue)) Then
                    SetColumnValue(Columns.Fk_AnoEconomicoTrimestre, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A null CreatedOn reads as 1 January 1900; CreatedOnHasValue tells it apart from
                ' a stored date of that day.
                Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If (Not tmp.HasValue) Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return tmp.Value
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If (Not value) Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf (value And (Not tmp.HasValue)) Then
                    ' Writes the same date the getter substitutes for null, so the visible
                    ' CreatedOn is unchanged and only the HasValue flag flips to True.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' Same 1900-01-01 substitute for null as CreatedOn.
                Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If (Not tmp.HasValue) Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return tmp.Value
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If (Not value) Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf (value And (Not tmp.HasValue)) Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region

#Region "Inserts and Saves"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(varFk_AnoEconomicoTrimestre As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            ' The constructor marks the item new, so Save inserts it and PK_Balanco is left for
            ' the database to assign. The Integer and DateTime columns all receive values, so none
            ' of them is left null.
            Dim item As New Balanco()

            item.Fk_AnoEconomicoTrimestre = varFk_AnoEconomicoTrimestre
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' The user name for Save comes from the HTTP request's user when a web context exists,
            ' otherwise from the current thread principal.
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(varPk_Balanco As Integer, varFk_AnoEconomicoTrimestre As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            ' The record is built from arguments, not loaded, so the caller supplies every column,
            ' including ones that should stay unchanged.
            Dim item As New Balanco()

            item.Pk_Balanco = varPk_Balanco
            item.Fk_AnoEconomicoTrimestre = varFk_AnoEconomicoTrimestre
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' Clearing IsNew after the constructor's MarkNew makes Save target the existing row
            ' with key varPk_Balanco instead of inserting.
            item.IsNew = False
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' These typed columns index Schema.Columns by position and must stay in step with the Add
        ''' order in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_BalancoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AnoEconomicoTrimestreColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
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

        ''' <summary>
        ''' Holds the database column names used by the property getters and setters; Filter in
        ''' BalancoCollection matches these names to properties ignoring case.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' Visual Basic requires at least one instance member in a Structure; this field
            ''' satisfies that rule, and only the Shared names are used.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_Balanco As String = "PK_Balanco"
            Public Shared Fk_AnoEconomicoTrimestre As String = "FK_AnoEconomicoTrimestre"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region

    End Class

End Namespace
