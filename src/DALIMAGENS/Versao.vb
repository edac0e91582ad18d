' Maps rows of the dbo.Versao table of the SubSonicProviderImagens provider onto SubSonic
' ActiveRecord objects, and offers a list type that narrows an already loaded list in memory.
' Versao builds its schema once into the shared BaseSchema and reaches it from each constructor,
' Schema and CreateQuery before any column access. Its typed properties read and write through the
' names in its Columns structure. The Versao text column is exposed as the property VersaoX, and
' VersaoCollection.Filter relies on that suffix to find it. Insert and Update fill a fresh
' instance and save it under the current web user's or thread principal's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
''' <summary>
''' Strongly-typed collection for the Versao class.
''' </summary>
<Serializable>
Public Class VersaoCollection
    Inherits ActiveList(Of Versao, VersaoCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>VersaoCollection</returns>
    Public Function Filter() As VersaoCollection

        ' Walks from the last index down, so removing an item never shifts the positions still to
        ' be visited. The list itself is trimmed, not a copy.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Versao = Me(i)

            ' The first condition an item fails removes it and ends the checks for that item. An
            ' item that passes every condition stays.
            For Each whereItem As SubSonic.Where In Me.wheres
                Dim isMatch As Boolean = False

                ' Finds the public instance property whose name equals the condition's column
                ' name, ignoring case, so a condition on FK_Escola matches the property Fk_Escola.
                Dim property1 As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                ' A column named like its class, such as Versao, is the property VersaoX.
                If property1 Is Nothing Then property1 = item.GetType().GetProperty(whereItem.ColumnName & "X", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If property1.CanRead Then
                    Dim val As Object = property1.GetValue(item, Nothing)

                    ' Only Equals conditions are tested. Any other comparison leaves isMatch False
                    ' and so never removes an item.
                    Select Case whereItem.Comparison
                        Case SubSonic.Comparison.Equals
                            ' isMatch marks a failed condition. Example: with FK_Escola = 5, an
                            ' item whose Fk_Escola is 7 is removed and one holding 5 stays. A null
                            ' key reads as 0 through the property, and Object.Equals on boxed
                            ' values treats Integer 5 and Long 5 as different.
                            If Not Object.Equals(val, whereItem.ParameterValue) Then
                                isMatch = True
                            End If
                    End Select
                End If

                If isMatch Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next

        ' Returns the same list, now trimmed.
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the Versao table.
''' </summary>
<Serializable>
Public Class Versao
    Inherits ActiveRecord(Of Versao)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved row: schema first, then SetDefaults, then MarkNew so that a later Save
    ''' inserts.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        Me.InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips SetDefaults. True applies database defaults through ForceDefaults, False applies none,
    ''' and either way the object is marked new.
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
    ''' Loads by primary key after setting defaults, so the loaded values overwrite the defaults.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by the named column's value. Take the name from Columns, where VersaoX maps to the
    ''' column Versao.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Only ensures the schema exists. Repeat calls build nothing while IsSchemaInitialized is
    ''' true.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on first use, so shared members work before any instance exists.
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
    ''' The add order below fixes the indexes the typed column accessors read: 0 for PK_Versao
    ''' through 6 for ModifiedBy.
    ''' </summary>
    Private Shared Sub GetTableSchema()

        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("Versao", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns
            Dim colvarPkVersao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Auto-increment key. Insert leaves it to the database, and Update sets it to pick the
            ' row.
            colvarPkVersao.ColumnName = "PK_Versao"
            colvarPkVersao.DataType = DbType.Int32
            colvarPkVersao.MaxLength = 0
            colvarPkVersao.AutoIncrement = True
            colvarPkVersao.IsNullable = False
            colvarPkVersao.IsPrimaryKey = True
            colvarPkVersao.IsForeignKey = False
            colvarPkVersao.IsReadOnly = False
            tblSchema.Columns.Add(colvarPkVersao)

            Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Declared nullable and not flagged as a foreign key, so the schema alone ties it to
            ' no other table.
            colvarFkEscola.ColumnName = "FK_Escola"
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = False
            colvarFkEscola.IsNullable = True
            colvarFkEscola.IsPrimaryKey = False
            colvarFkEscola.IsForeignKey = False
            colvarFkEscola.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkEscola)

            Dim colvarVersao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' The column shares the table's name. Its property is VersaoX, while Columns.VersaoX
            ' keeps the real name Versao.
            colvarVersao.ColumnName = "Versao"
            colvarVersao.DataType = DbType.AnsiString
            colvarVersao.MaxLength = 50
            colvarVersao.AutoIncrement = False
            colvarVersao.IsNullable = True
            colvarVersao.IsPrimaryKey = False
            colvarVersao.IsForeignKey = False
            colvarVersao.IsReadOnly = False
            tblSchema.Columns.Add(colvarVersao)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedBy)

            ' Assigned to BaseSchema before registration, so Schema returns this table from then
            ' on without building it again.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderImagens").AddSchema("Versao", tblSchema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a query bound to this table. Reading Schema builds the schema first when needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' XML attribute names follow the property names, so the key appears as Pk_Versao though the
    ''' column is PK_Versao.
    ''' </summary>
    <XmlAttribute("Pk_Versao")>
    Public Property Pk_Versao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Versao)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_Versao, value)
        End Set
    End Property

    <XmlAttribute("Fk_Escola")>
    Public Property Fk_Escola() As Integer
        Get
            ' A null FK_Escola reads as 0, so a stored 0 and a null look alike. Fk_EscolaHasValue
            ' separates them.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Escola), CType(0, Int32))
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property
    ''' <summary>
    ''' Excluded from XML. It only reports or changes whether FK_Escola is null.
    ''' </summary>
    <XmlIgnore>
    Public Property Fk_EscolaHasValue() As [Boolean]
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Escola) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' False stores null. True writes 0 only over a null and keeps any stored number.
            ' Example: with FK_Escola null, setting True makes Fk_Escola read 0 and
            ' Fk_EscolaHasValue read True.
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            If Not value Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf value And currentValue Is Nothing Then
                SetColumnValue(Columns.Fk_Escola, CType(0, Int32))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Named VersaoX while both the column and the class are Versao. The XML attribute uses VersaoX
    ''' as well, and Filter finds this property by its X suffix.
    ''' </summary>
    <XmlAttribute("VersaoX")>
    Public Property VersaoX() As String
        Get
            Return GetColumnValue(Of String)(Columns.VersaoX)
        End Get
        Set(value As String)
            SetColumnValue(Columns.VersaoX, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn() As DateTime
        Get
            ' A null CreatedOn reads as 1900-01-01. CreatedOnHasValue tells it apart from a stored
            ' date of that value.
            Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn), New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property CreatedOnHasValue() As [Boolean]
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' False clears CreatedOn to null. True writes 1900-01-01 only over a null.
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And currentValue Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn() As DateTime
        Get
            ' Same null-to-1900-01-01 mapping, for ModifiedOn.
            Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn), New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore>
    Public Property ModifiedOnHasValue() As [Boolean]
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' Same rules as CreatedOnHasValue, applied to ModifiedOn.
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And currentValue Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region

#Region "Mixin helpers"

    'No Mixins defined for this object.
#End Region

#Region "ActiveRecord Support"

#Region "Inserts/Updates"


    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(varFk_Escola As Integer, varVersaoX As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
        ' The parameterless constructor marks the item new, so Save inserts and the database
        ' assigns PK_Versao.
        Dim item As Versao = New Versao()

        ' Passing 0 stores 0, not null, because the Integer setter is used. The same holds for the
        ' two dates, which this method always stores non-null.
        item.Fk_Escola = varFk_Escola
        item.VersaoX = varVersaoX
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' The saving user's name comes from the web request when one is active, otherwise from the
        ' thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else

            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(varPk_Versao As Integer, varFk_Escola As Integer, varVersaoX As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
        ' Does not read the stored row. A new instance receives every passed value, key included,
        ' and is then switched to update.
        Dim item As Versao = New Versao()

        item.Pk_Versao = varPk_Versao
        item.Fk_Escola = varFk_Escola
        item.VersaoX = varVersaoX
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' Undoes the MarkNew done by the constructor. Without it, Save would insert instead of
        ' writing the row with this key.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else

            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Columns Typed Accessors"

    ''' <summary>
    ''' Indexes follow the add order in GetTableSchema, where index 0 is PK_Versao.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VersaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    ''' <summary>
    ''' Index 2 is the Versao column.
    ''' </summary>
    Public Shared ReadOnly Property VersaoXColumn() As TableSchema.TableColumn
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

#End Region

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Column-name keys for GetColumnValue, SetColumnValue and LoadByParam. Each must match a
    ''' ColumnName in GetTableSchema.
    ''' </summary>
    Public Structure Columns

        Dim x As Integer

        Public Shared Pk_Versao As String = "PK_Versao"
        Public Shared Fk_Escola As String = "FK_Escola"
        ''' <summary>
        ''' Holds the database name Versao under the field name VersaoX.
        ''' </summary>
        Public Shared VersaoX As String = "Versao"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure


#End Region

End Class
End Namespace
