' Maps rows of the dbo table S_EscaloesGallerexSige, reached through the SubSonicProviderGallerex
' data provider, to an active-record class, and gives a list class that can prune loaded records
' in memory. The table schema is shared, built once on first use by any constructor or by the
' Schema property, and every column accessor, query and save relies on it. Each instance property
' reads or writes one column through GetColumnValue and SetColumnValue, and the nullable columns
' have HasValue companions that show a real null. The shared Insert and Update methods build a
' record from arguments and save it under the current web or thread user name.
#Region " Namespaces "

Imports SubSonic
Imports SubSonic.Utilities
Imports System
Imports System.Collections.Generic
Imports System.Xml.Serialization

Imports System.Linq
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

#End Region

Namespace LorroTix.DALSASE
#Region " Active List Helper Class  "
	''' <summary>
	''' List of EscaloesGallerexSige records. Loading and the wheres conditions come from
	''' ActiveList, and Filter applies those conditions again to the items already in memory without
	''' going back to the database.
	''' </summary>
	<Serializable()>
Public Class EscaloesGallerexSigeCollection
    Inherits ActiveList(Of EscaloesGallerexSige, EscaloesGallerexSigeCollection)

	Public Sub New()
	End Sub

	''' <summary>
	''' Filters an existing collection based on the set criteria. This is an in-memory filter
	''' </summary>
	''' <returns>EscaloesGallerexSigeCollection</returns>
    Public Function Filter() As EscaloesGallerexSigeCollection
        ' The loop runs from the last index down to zero so that removing an item never shifts the
        ' items not yet visited. A forward loop would skip the element that slides into the freed
        ' slot.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As EscaloesGallerexSige = Me(i)
			' All conditions must pass for an item to stay. With no conditions the loop body never
			' runs and the list is returned unchanged.
			For Each condition As Where In Me.wheres
                Dim isMismatch As Boolean = False
                ' The condition's ColumnName must match a public property name of the item,
                ' ignoring case. The Columns strings spell the key columns in a different case,
                ' e.g. "FK_Escola" against the property Fk_Escola, and still find the property.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim value As Object = pi.GetValue(item, Nothing)
                    ' Only Equals is tested here. An item under any other comparison never gets
                    ' marked as a mismatch, so such conditions keep every item.
                    Select Case condition.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares the boxed values by type as well as value. A
                            ' property value of Integer 5 matches a parameter of Integer 5 but not
                            ' a Long 5, so a parameter of another numeric type removes the item.
                            ' Nullable integer properties return 0 for null, so a condition of
                            ' Equals 0 also keeps rows whose column is null.
                            If Not Object.Equals(value, condition.ParameterValue) Then
                                isMismatch = True
                            End If

                    End Select
                End If
                If isMismatch Then
                    ' Remove works on the item, not the index, and Exit For stops checking the
                    ' remaining conditions, so an item is removed at most once.
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' Returns the same instance, now changed in place, so callers holding a reference to the
        ' list see the pruned contents.
        Return Me
    End Function


End Class
#End Region

#Region " Active Record Class "
<Serializable()>
Partial Public Class EscaloesGallerexSige
    Inherits ActiveRecord(Of EscaloesGallerexSige)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a new unsaved record. SetDefaults runs after the schema exists, and MarkNew makes the
    ''' next Save an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
		InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Same as the parameterless constructor, except that column defaults come from ForceDefaults
    ''' only when useDatabaseDefaults is True. When it is False no defaults are applied at all.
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
    ''' Loads an existing row by primary key value. MarkNew is not called, so the record's new or
    ''' saved state is whatever LoadByKey leaves.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
		InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row matching one column value through LoadByParam. columnName should be a schema
    ''' column name such as those in the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region


#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Called at the start of every constructor so the shared schema exists before any column value
    ''' is touched.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub

    ''' <summary>
    ''' Lazy accessor: if BaseSchema has not been built yet, it builds it first, so shared callers
    ''' such as CreateQuery and the column properties work before any instance exists.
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
    ''' Runs the build only while IsSchemaInitialized is false, so repeated constructor calls reuse
    ''' one schema. The provider name given here must match the one used for AddSchema below.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As New TableSchema.Table("S_EscaloesGallerexSige", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            ' A fresh column collection is created here. Every Columns.Add below appends to it in
            ' order.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            ' Columns are added in a fixed order. Pk_EscalaoGallerexSigeColumn through
            ' ModifiedByColumn read them by index 0 to 9, so inserting or reordering a column here
            ' shifts every one of those properties.
            Dim colvarPkEscalaoGallerexSige As New TableSchema.TableColumn(schema)
            ' The primary key is an auto-increment Int32 that is not nullable. Inserts leave it to
            ' the database, and Update must supply it to find the row.
            colvarPkEscalaoGallerexSige.ColumnName = "PK_EscalaoGallerexSige"
            colvarPkEscalaoGallerexSige.DataType = DbType.Int32
            colvarPkEscalaoGallerexSige.MaxLength = 0
            colvarPkEscalaoGallerexSige.AutoIncrement = True
            colvarPkEscalaoGallerexSige.IsNullable = False
            colvarPkEscalaoGallerexSige.IsPrimaryKey = True
            colvarPkEscalaoGallerexSige.IsForeignKey = False
            colvarPkEscalaoGallerexSige.IsReadOnly = False
            schema.Columns.Add(colvarPkEscalaoGallerexSige)
            Dim colvarFkEscola As New TableSchema.TableColumn(schema)
            ' Every column after the primary key is declared nullable, which is why the Integer
            ' and Date properties below read them as Nullable and supply fallback values.
            colvarFkEscola.ColumnName = "FK_Escola"
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = False
            colvarFkEscola.IsNullable = True
            colvarFkEscola.IsPrimaryKey = False
            colvarFkEscola.IsForeignKey = False
            colvarFkEscola.IsReadOnly = False
            schema.Columns.Add(colvarFkEscola)
            Dim colvarAnoLectivo As New TableSchema.TableColumn(schema)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = True
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False
            schema.Columns.Add(colvarAnoLectivo)
            Dim colvarEscalaoGallerex As New TableSchema.TableColumn(schema)
            colvarEscalaoGallerex.ColumnName = "EscalaoGallerex"
            ' AnsiString columns carry a MaxLength: 50 here, 255 for NomeEscalaoSige. The string
            ' properties pass values through without checking that length.
            colvarEscalaoGallerex.DataType = DbType.AnsiString
            colvarEscalaoGallerex.MaxLength = 50
            colvarEscalaoGallerex.AutoIncrement = False
            colvarEscalaoGallerex.IsNullable = True
            colvarEscalaoGallerex.IsPrimaryKey = False
            colvarEscalaoGallerex.IsForeignKey = False
            colvarEscalaoGallerex.IsReadOnly = False
            schema.Columns.Add(colvarEscalaoGallerex)
            Dim colvarFkEscalaoSige As New TableSchema.TableColumn(schema)
            colvarFkEscalaoSige.ColumnName = "FK_EscalaoSige"
            colvarFkEscalaoSige.DataType = DbType.Int32
            colvarFkEscalaoSige.MaxLength = 0
            colvarFkEscalaoSige.AutoIncrement = False
            colvarFkEscalaoSige.IsNullable = True
            colvarFkEscalaoSige.IsPrimaryKey = False
            colvarFkEscalaoSige.IsForeignKey = False
            colvarFkEscalaoSige.IsReadOnly = False
            schema.Columns.Add(colvarFkEscalaoSige)
            Dim colvarNomeEscalaoSige As New TableSchema.TableColumn(schema)
            colvarNomeEscalaoSige.ColumnName = "NomeEscalaoSige"
            colvarNomeEscalaoSige.DataType = DbType.AnsiString
            colvarNomeEscalaoSige.MaxLength = 255
            colvarNomeEscalaoSige.AutoIncrement = False
            colvarNomeEscalaoSige.IsNullable = True
            colvarNomeEscalaoSige.IsPrimaryKey = False
            colvarNomeEscalaoSige.IsForeignKey = False
            colvarNomeEscalaoSige.IsReadOnly = False
            schema.Columns.Add(colvarNomeEscalaoSige)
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
            ' BaseSchema is assigned and the schema is registered with the provider under the
            ' table name. Queries built later by name can then resolve it without rebuilding.
            BaseSchema = schema
            'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderGallerex").AddSchema("S_EscaloesGallerexSige", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a SubSonic Query over this table. Going through Schema makes sure the schema is
    ''' built first.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' XmlAttribute serializes each column property as an attribute. The HasValue companions are
    ''' excluded with XmlIgnore, so a null nullable column serializes as its fallback value, such as
    ''' 0.
    ''' </summary>
    <XmlAttribute("Pk_EscalaoGallerexSige")>
    Public Property Pk_EscalaoGallerexSige() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_EscalaoGallerexSige)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_EscalaoGallerexSige, value)
        End Set
    End Property

    <XmlAttribute("Fk_Escola")>
    Public Property Fk_Escola() As Integer
        Get
            ' A null column reads as 0, so callers cannot tell null from a stored 0 through this
            ' property and should check Fk_EscolaHasValue.
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
            If Not tempValue.HasValue Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property
		
	''' <summary>
	''' The getter reports whether FK_Escola is really null. Setting False clears the column to
	''' null, setting True on a null column stores 0, and setting True on a column that already has
	''' a value leaves it unchanged.
	''' </summary>
	<XmlIgnore()>
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read before any write so that setting True does not overwrite
            ' an existing value with 0.
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
            If Not value Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf value And Not tempValue.HasValue Then
                SetColumnValue(Columns.Fk_Escola, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AnoLectivo")>
    Public Property AnoLectivo() As Integer
        Get
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLectivo)
            If Not tempValue.HasValue Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property
		
	<XmlIgnore()>
    Public Property AnoLectivoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLectivo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLectivo)
            If Not value Then
                SetColumnValue(Columns.AnoLectivo, Nothing)
            ElseIf value And Not tempValue.HasValue Then
                SetColumnValue(Columns.AnoLectivo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("EscalaoGallerex")>
    Public Property EscalaoGallerex() As String
        Get
            Return GetColumnValue(Of String)(Columns.EscalaoGallerex)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EscalaoGallerex, value)
        End Set
    End Property

    <XmlAttribute("Fk_EscalaoSige")>
    Public Property Fk_EscalaoSige() As Integer
        Get
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_EscalaoSige)
            If Not tempValue.HasValue Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_EscalaoSige, value)
        End Set
    End Property
		
	<XmlIgnore()>
    Public Property Fk_EscalaoSigeHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_EscalaoSige) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_EscalaoSige)
            If Not value Then
                SetColumnValue(Columns.Fk_EscalaoSige, Nothing)
            ElseIf value And Not tempValue.HasValue Then
                SetColumnValue(Columns.Fk_EscalaoSige, 0)
            End If
        End Set
    End Property

    <XmlAttribute("NomeEscalaoSige")>
    Public Property NomeEscalaoSige() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeEscalaoSige)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeEscalaoSige, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn() As Date
        Get
            ' Dates follow the same null pattern as the integers, except that a null column reads
            ' as the fixed fallback date built here rather than 0.
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If Not tempValue.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
		
	<XmlIgnore()>
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not tempValue.HasValue Then
                ' Setting CreatedOnHasValue to True on a null column stores the same fallback date
                ' that the getter returns for null. Reading before and after therefore gives the
                ' same date, but the column is no longer null.
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn() As Date
        Get
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If Not tempValue.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
		
	<XmlIgnore()>
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not tempValue.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region

#Region "Foreign Keys"

#End Region

#Region "Shared Static Helper Methods"

    ''' <summary>
    ''' Builds a new record from the arguments and saves it as an insert. Every column is assigned,
    ''' so the nullable integer and date columns are stored with the given values and never as null.
    ''' The key is left to the auto-increment column.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varAnoLectivo As Integer, ByVal varEscalaoGallerex As String, ByVal varFk_EscalaoSige As Integer, ByVal varNomeEscalaoSige As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New EscaloesGallerexSige()
        item.Fk_Escola = varFk_Escola
        item.AnoLectivo = varAnoLectivo
        item.EscalaoGallerex = varEscalaoGallerex
        item.Fk_EscalaoSige = varFk_EscalaoSige
        item.NomeEscalaoSige = varNomeEscalaoSige
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' When running inside a web request, the request user's name is passed to Save. Otherwise
        ' the current thread principal's name is used.
        If Not System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
    End Sub

    ''' <summary>
    ''' Overwrites all columns of the row whose key is varPk_EscalaoGallerexSige without loading it
    ''' first, so any column not given here cannot keep its old value. The user name is picked the
    ''' same way as in Insert.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_EscalaoGallerexSige As Integer, ByVal varFk_Escola As Integer, ByVal varAnoLectivo As Integer, ByVal varEscalaoGallerex As String, ByVal varFk_EscalaoSige As Integer, ByVal varNomeEscalaoSige As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New EscaloesGallerexSige()
        ' The key is set on a freshly constructed record. This is the value that selects which row
        ' Save updates.
        item.Pk_EscalaoGallerexSige = varPk_EscalaoGallerexSige
        item.Fk_Escola = varFk_Escola
        item.AnoLectivo = varAnoLectivo
        item.EscalaoGallerex = varEscalaoGallerex
        item.Fk_EscalaoSige = varFk_EscalaoSige
        item.NomeEscalaoSige = varNomeEscalaoSige
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' Without this, Save would insert a new row instead of updating the one keyed by
        ' varPk_EscalaoGallerexSige.
        item.IsNew = False
        If Not System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
    End Sub

#End Region

#Region "Columns Struct"



	''' <summary>
	''' The column properties below read the schema by position. Index 0 is the primary key, and
	''' positions 1 to 9 follow the order of the Columns.Add calls.
	''' </summary>
	Public Shared ReadOnly Property Pk_EscalaoGallerexSigeColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
    
    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
    
    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
    
    Public Shared ReadOnly Property EscalaoGallerexColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
    
    Public Shared ReadOnly Property Fk_EscalaoSigeColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
    
    Public Shared ReadOnly Property NomeEscalaoSigeColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(7)
		End Get
	End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
    
    ''' <summary>
    ''' The structure holds the database column names as shared strings for calls such as
    ''' GetColumnValue, SetColumnValue and the load constructors. The spelling and case, such as
    ''' FK_Escola, must match the ColumnName values in GetTableSchema.
    ''' </summary>
    Structure Columns
		
		 ''' <summary>
		 ''' A Visual Basic structure must declare at least one instance member. This field exists
		 ''' only to meet that rule and carries no data.
		 ''' </summary>
		 Dim x As Integer
		
		 Shared Pk_EscalaoGallerexSige As String = "PK_EscalaoGallerexSige"
        
        
         Shared Fk_Escola As String = "FK_Escola"
        
        
         Shared AnoLectivo As String = "AnoLectivo"
        
        
         Shared EscalaoGallerex As String = "EscalaoGallerex"
        
        
         Shared Fk_EscalaoSige As String = "FK_EscalaoSige"
        
        
         Shared NomeEscalaoSige As String = "NomeEscalaoSige"
        
        
         Shared CreatedOn As String = "CreatedOn"
        
        
         Shared CreatedBy As String = "CreatedBy"
        
        
         Shared ModifiedOn As String = "ModifiedOn"
        
        
         Shared ModifiedBy As String = "ModifiedBy"
        
        
    End Structure

#End Region


End Class
#End Region

End Namespace
