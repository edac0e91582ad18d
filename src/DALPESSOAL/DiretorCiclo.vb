' Wraps the dbo DiretorCiclo table as a SubSonic ActiveRecord, plus a list type that can filter
' loaded records in memory. The table schema is built once on first use, kept in BaseSchema and
' registered with the named data provider, and every constructor and the Schema accessor route
' through that build before any column is touched. Each property reads or writes its column by the
' name held in the Columns structure. Nullable columns are exposed as plain Integer or DateTime
' with a fixed value for null, so a paired HasValue property is needed to tell null apart. The
' shared Insert and Update methods fill a fresh record and save it under the current web or thread
' user name.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
#Region "DiretorCicloCollection"
''' <summary>
''' Collection of DiretorCiclo
''' </summary>
<Serializable()> _
Partial Public Class DiretorCicloCollection
    Inherits ActiveList(Of DiretorCiclo, DiretorCicloCollection)
    ''' <summary>
    ''' Nothing is set up here; Filter reads its criteria from the inherited wheres list.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>DiretorCicloCollection</returns>
    Public Function Filter() As DiretorCicloCollection
        ' Walks from the last index down so that removing item i shifts only items already
        ' visited. With three items and the middle one removed, indexes 2, 1 and 0 are still each
        ' checked once. On an empty list the body never runs and the same empty list is returned.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As DiretorCiclo = Me(i)
            ' Criteria combine with AND: an item stays only if it passes every criterion, and the
            ' first one it fails removes it.
            For Each whereItem As Where In Me.wheres
                ' Reset for each criterion, so only the current criterion can mark the item.
                Dim removeItem As Boolean = False
                ' Each criterion's ColumnName is looked up as a property of the item, ignoring
                ' case. It must be the property name apart from case, e.g. "Pk_DiretorCiclo", so
                ' the column name "PK_DiretorCiclo" also matches.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                ' A property that cannot be read is skipped, so a criterion on it never removes
                ' anything.
                If pi.CanRead Then
                    Dim propValue As Object = pi.GetValue(item, Nothing)
                    ' Only Comparison.Equals is applied; any other comparison leaves the item in
                    ' place.
                    Select Case whereItem.Comparison
                        Case Comparison.Equals
                            ' Object.Equals on boxed values also compares runtime types. For an
                            ' Integer property holding 5, a parameter of 5 as Integer keeps the
                            ' item, but 5 as Long removes it. Nullable columns read as 0 or the
                            ' fixed date when null, so filtering on those values also keeps null
                            ' rows.
                            If Not Object.Equals(propValue, whereItem.ParameterValue) Then
                                removeItem = True
                            End If
                    End Select
                End If
                If removeItem Then
                    Me.Remove(item)
                    ' The item is gone, so the remaining criteria are not checked for it.
                    Exit For
                End If
            Next
        Next
        ' Returns the same instance, changed in place, not a filtered copy.
        Return Me
    End Function

End Class
#End Region

#Region "DiretorCiclo Class"
''' <summary>
''' This is an ActiveRecord class which wraps the DiretorCiclo table.
''' </summary>
<Serializable()> _
Partial Public Class DiretorCiclo
    Inherits ActiveRecord(Of DiretorCiclo)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Schema first so defaults and column values have a table definition, then defaults, then the
    ''' record is marked new for saving as an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, SetDefaults is not called. True applies ForceDefaults
    ''' instead, and False leaves the columns unset.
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
    ''' Loads the row whose primary key equals keyID; the record is not marked new here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName should be one of the Columns names, e.g. Columns.Fk_Pessoal with 12, to load by
    ''' that column's value.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called first by every constructor and by Schema, so the table definition exists before any
    ''' column access.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' The first read builds the schema; later reads return the stored BaseSchema.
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
        ' The guard makes the build run once per type; later calls leave the registered schema as
        ' it is.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("DiretorCiclo", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns

            Dim colvarPkDiretorCiclo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarPkDiretorCiclo.ColumnName = "PK_DiretorCiclo"
            colvarPkDiretorCiclo.DataType = DbType.Int32
            colvarPkDiretorCiclo.MaxLength = 0
            ' The database assigns the key on insert, which is why Insert never sets
            ' Pk_DiretorCiclo.
            colvarPkDiretorCiclo.AutoIncrement = True
            colvarPkDiretorCiclo.IsNullable = False
            colvarPkDiretorCiclo.IsPrimaryKey = True
            colvarPkDiretorCiclo.IsForeignKey = False
            colvarPkDiretorCiclo.IsReadOnly = False
            tblSchema.Columns.Add(colvarPkDiretorCiclo)

            ' Nullable integer column; the Fk_Pessoal property reads its null as 0.
            Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkPessoal.ColumnName = "FK_Pessoal"
            colvarFkPessoal.DataType = DbType.Int32
            colvarFkPessoal.MaxLength = 0
            colvarFkPessoal.AutoIncrement = False
            colvarFkPessoal.IsNullable = True
            colvarFkPessoal.IsPrimaryKey = False
            colvarFkPessoal.IsForeignKey = False
            colvarFkPessoal.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkPessoal)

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

            ' Non-Unicode text column with a width of 250, the same for all three By columns.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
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
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarDeletedBy)

            ' Stored before registration so the Schema property returns this table from now on.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("DiretorCiclo", tblSchema)
        End If
    End Sub

    ''' <summary>
    ''' Goes through Schema, so calling this first also triggers the schema build.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    <XmlAttribute("Pk_DiretorCiclo")> _
    Public Property Pk_DiretorCiclo() As Integer
        Get
            ' The primary key is not nullable, so it is read as a plain Integer with no null
            ' mapping.
            Return GetColumnValue(Of Integer)(Columns.Pk_DiretorCiclo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_DiretorCiclo, value)
        End Set
    End Property

    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Integer
        Get
            ' Null reads as 0, the same as a stored 0; check Fk_PessoalHasValue to tell them
            ' apart.
            Dim size As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
            If size Is Nothing Then
                Return 0
            Else
                Return size.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_PessoalHasValue() As Boolean
        Get
            Dim size As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
            If size Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes null. True on a null column stores 0, so Fk_Pessoal then reads 0 and
            ' HasValue reads True. True on a column that already has a value leaves it unchanged.
            Dim size As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
            If value = False Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf value And size Is Nothing Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' Null reads as the fixed DateTime below, the same as a stored row with that value;
            ' CreatedOnHasValue distinguishes them.
            Dim size As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If size Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return size.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim size As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If size Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same rules as Fk_PessoalHasValue, except that True on null stores the same fixed
            ' DateTime the getter returns for null.
            Dim size As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If value = False Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And size Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' String columns need no HasValue pair; a null value passes through as Nothing.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Null maps to the same fixed DateTime as CreatedOn; ModifiedOnHasValue tells them
            ' apart.
            Dim size As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If size Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return size.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim size As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If size Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column, and True fills only a null column with the fixed DateTime.
            Dim size As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If value = False Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And size Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            ' Null maps to the same fixed DateTime; DeletedOnHasValue tells them apart.
            Dim size As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If size Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return size.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Dim size As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If size Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same clear-or-fill rule as the other HasValue setters.
            Dim size As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If value = False Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And size Is Nothing Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region "Shared SaveOrUpdate"
#Region "Shared Insert, Update and Save Methods"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Pessoal As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' Starts from the parameterless constructor, so defaults are applied and the record is
        ' new. Every date argument is written as a value, so this method cannot store a null date
        ' or a null Fk_Pessoal.
        Dim item As New DiretorCiclo()

        item.Fk_Pessoal = varFk_Pessoal

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' The name passed to Save is the web request user when running inside a request, otherwise
        ' the current thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_DiretorCiclo As Integer, ByVal varFk_Pessoal As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' A fresh object is filled rather than an existing row loaded, so every column of the row
        ' is overwritten with the arguments, including dates passed as defaults.
        Dim item As New DiretorCiclo()

        item.Pk_DiretorCiclo = varPk_DiretorCiclo

        item.Fk_Pessoal = varFk_Pessoal

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Set after the fields so Save treats the record as the existing row keyed by
        ' varPk_DiretorCiclo instead of inserting a new one.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region
#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_DiretorCicloColumn() As TableSchema.TableColumn
        Get
            ' Index 0 holds PK_DiretorCiclo only because that column is added first in
            ' GetTableSchema.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 6 is DeletedOn by add order; inserting a column earlier in GetTableSchema
            ' would shift this and the other indexes.
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' Index 7 is the last column added; a new column appended there would take index 8.
            Return Schema.Columns(7)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' These names are passed to GetColumnValue, SetColumnValue and LoadByParam, so they must match
    ''' the ColumnName values set in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer

        ''' <summary>
        ''' These are database column names. Their PK_ and FK_ casing differs from the property
        ''' names Pk_ and Fk_, which the case-insensitive property lookup in Filter ignores.
        ''' </summary>
        Public Shared Pk_DiretorCiclo As String = "PK_DiretorCiclo"

        ''' <summary>
        ''' Database name with FK_ casing; the property is Fk_Pessoal.
        ''' </summary>
        Public Shared Fk_Pessoal As String = "FK_Pessoal"

        Public Shared CreatedOn As String = "CreatedOn"

        Public Shared CreatedBy As String = "CreatedBy"

        Public Shared ModifiedOn As String = "ModifiedOn"

        Public Shared ModifiedBy As String = "ModifiedBy"

        Public Shared DeletedOn As String = "DeletedOn"

        ''' <summary>
        ''' The last of the eight names, matching the eighth column added to the schema.
        ''' </summary>
        Public Shared DeletedBy As String = "DeletedBy"

    End Structure
#End Region
End Class
#End Region
End Namespace
