' Maps the R_RequisicaoPorSinistro table onto a SubSonic ActiveRecord class and its ActiveList
' collection. The record class builds its table schema once and registers it with the data
' provider. Every typed property reads or writes its value by the column name held in the Columns
' structure. Constructors either create a new record, marked new so that Save inserts it, or load
' one by key or by a column value. Shared Insert and Update build a record from their arguments
' and save it under the current user's name. Navigation members follow the foreign key to Sinistro
' and to the child FacturaDeRequisicaoPorSinistro rows.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALSASE

''' <summary>
''' Strongly-typed collection for the RequisicaoPorSinistro class.
''' </summary>
Partial Public Class RequisicaoPorSinistroCollection
    Inherits ActiveList(Of RequisicaoPorSinistro, RequisicaoPorSinistroCollection)
    ''' <summary>
    ''' The other part of this partial class supplies Filter.
    ''' </summary>
    Public Sub New()

    End Sub
End Class

''' <summary>
''' This is an ActiveRecord class which wraps the R_RequisicaoPorSinistro table.
''' </summary>
<Serializable()> _
Public Class RequisicaoPorSinistro
    Inherits ActiveRecord(Of RequisicaoPorSinistro)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' The schema must exist before SetDefaults runs, and MarkNew makes a later Save insert the
    ''' record rather than update it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When false, no defaults are applied at all, unlike the parameterless constructor. When true,
    ''' the base class ForceDefaults is used instead of SetDefaults.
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
    ''' Loads the row by primary key. MarkNew is not called here, so the record is treated as
    ''' existing once the load succeeds.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching one column, named as in the Columns structure, against the given value.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, so the shared schema is built before any column value is
    ''' touched.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub


#End Region

#Region "Schema Accessor"
    ''' <summary>
    ''' Builds the schema lazily on first access. BaseSchema is shared by all instances once it is
    ''' set.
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
    ''' The IsSchemaInitialized guard makes the build run once. The order of the Columns.Add calls
    ''' fixes the indexes 0 to 7 that the typed column accessors rely on.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("R_RequisicaoPorSinistro", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_RequisicaoPorSinistro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_RequisicaoPorSinistro.ColumnName = "Pk_RequisicaoPorSinistro"
            colvarPk_RequisicaoPorSinistro.DataType = DbType.Int32
            colvarPk_RequisicaoPorSinistro.MaxLength = 0
            ' Auto-increment primary key, so the database assigns it and Insert never sets it.
            colvarPk_RequisicaoPorSinistro.AutoIncrement = True
            colvarPk_RequisicaoPorSinistro.IsNullable = False
            colvarPk_RequisicaoPorSinistro.IsPrimaryKey = True
            colvarPk_RequisicaoPorSinistro.IsForeignKey = False
            colvarPk_RequisicaoPorSinistro.IsReadOnly = False
            schema.Columns.Add(colvarPk_RequisicaoPorSinistro)

            Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarData.ColumnName = "Data"
            colvarData.DataType = DbType.DateTime
            colvarData.MaxLength = 0
            colvarData.AutoIncrement = False
            colvarData.IsNullable = False
            colvarData.IsPrimaryKey = False
            colvarData.IsForeignKey = False
            colvarData.IsReadOnly = False
            schema.Columns.Add(colvarData)

            Dim colvarNumero As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumero.ColumnName = "Numero"
            colvarNumero.DataType = DbType.Int32
            colvarNumero.MaxLength = 0
            colvarNumero.AutoIncrement = False
            colvarNumero.IsNullable = False
            colvarNumero.IsPrimaryKey = False
            colvarNumero.IsForeignKey = False
            colvarNumero.IsReadOnly = False
            ' Default expression text kept in the schema; the typed properties themselves don't
            ' read it.
            colvarNumero.DefaultSetting = "((0))"
            schema.Columns.Add(colvarNumero)

            Dim colvarFk_RequisicaoPorSinistro_Sinistro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_RequisicaoPorSinistro_Sinistro.ColumnName = "Fk_RequisicaoPorSinistro_Sinistro"
            colvarFk_RequisicaoPorSinistro_Sinistro.DataType = DbType.Int32
            colvarFk_RequisicaoPorSinistro_Sinistro.MaxLength = 0
            colvarFk_RequisicaoPorSinistro_Sinistro.AutoIncrement = False
            colvarFk_RequisicaoPorSinistro_Sinistro.IsNullable = False
            colvarFk_RequisicaoPorSinistro_Sinistro.IsPrimaryKey = False
            colvarFk_RequisicaoPorSinistro_Sinistro.IsForeignKey = True
            colvarFk_RequisicaoPorSinistro_Sinistro.IsReadOnly = False
            colvarFk_RequisicaoPorSinistro_Sinistro.DefaultSetting = "((0))"
            ' Links this column to SE_Sinistro, which the Sinistro property follows.
            colvarFk_RequisicaoPorSinistro_Sinistro.ForeignKeyTableName = "SE_Sinistro"
            schema.Columns.Add(colvarFk_RequisicaoPorSinistro_Sinistro)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = False
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            ' The database default stamps the current server time when the column is left to the
            ' database.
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
            colvarCreatedBy.DataType = DbType.[AnsiString]
            ' Audit user-name columns hold up to 255 ANSI characters and may be null.
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.[AnsiString]
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            ' BaseSchema is assigned before the schema is registered, so Schema returns this same
            ' table object from then on.
            BaseSchema = schema
            'add this schema to the provider
            DataService.Providers("SubSonicProviderGallerex").AddSchema("R_RequisicaoPorSinistro", schema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Reading Schema here builds the schema first if no record has been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    <XmlAttribute("Pk_RequisicaoPorSinistro")> _
    Public Property Pk_RequisicaoPorSinistro() As Integer
        Get
            ' Each property goes through the base column store, keyed by the Columns string. A
            ' typo in a name breaks only that one property.
            Return GetColumnValue(Of Integer)(Columns.Pk_RequisicaoPorSinistro)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_RequisicaoPorSinistro, value)
        End Set
    End Property

    <XmlAttribute("Data")> _
    Public Property Data() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.Data)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property

    <XmlAttribute("Numero")> _
    Public Property Numero() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Numero)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Numero, value)
        End Set
    End Property

    <XmlAttribute("Fk_RequisicaoPorSinistro_Sinistro")> _
    Public Property Fk_RequisicaoPorSinistro_Sinistro() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_RequisicaoPorSinistro_Sinistro)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_RequisicaoPorSinistro_Sinistro, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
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

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region


#Region "ForeignKey Properties"

    ''' <summary>
    ''' Returns a FacturaDeRequisicaoPorSinistroCollection ActiveList of FacturaDeRequisicaoPorSinistroCollection
    ''' </summary>
    Public Function FacturaDeRequisicaoPorSinistroRecords() As FacturaDeRequisicaoPorSinistroCollection
        ' Runs a new query on every call, loading the child rows whose foreign key equals this
        ' record's Pk_RequisicaoPorSinistro.
        Return New FacturaDeRequisicaoPorSinistroCollection().Where(FacturaDeRequisicaoPorSinistro.Columns.Fk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro, Pk_RequisicaoPorSinistro).Load
    End Function

    ''' <summary>
    ''' Returns a Sinistro ActiveRecord object related to this RequisicaoPorSinistro
    ''' </summary>
    Public Property Sinistro() As Sinistro
        Get
	            ' Each read fetches from the database again; the result is not cached.
	            Return Sinistro.FetchByID(Me.Fk_RequisicaoPorSinistro_Sinistro)
        End Get
        Set(ByVal value As Sinistro)
		    ' Stores only the related key, and it uses the literal column name, which must stay
		    ' equal to Columns.Fk_RequisicaoPorSinistro_Sinistro. Passing Nothing raises a
		    ' NullReferenceException when Pk_Sinistro is read.
		    SetColumnValue("Fk_RequisicaoPorSinistro_Sinistro", value.Pk_Sinistro)
        End Set
    End Property


#End Region


#Region "Source Table Insert and Update Methods"

    ''' <summary>
    ''' The parameterless constructor marks the item new, so Save inserts a row. No key argument is
    ''' taken because the database generates it.
    ''' </summary>
    Public Shared Sub Insert(ByVal varData As DateTime, ByVal varNumero As Integer, ByVal varFk_RequisicaoPorSinistro_Sinistro As Integer, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String)
        Dim item As New RequisicaoPorSinistro()

        item.Data = varData

        item.Numero = varNumero

        item.Fk_RequisicaoPorSinistro_Sinistro = varFk_RequisicaoPorSinistro_Sinistro

        item.CreatedOn = varCreatedOn

        item.ModifiedOn = varModifiedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedBy = varModifiedBy

        ' The audit name comes from the web request's user when an HttpContext exists, and
        ' otherwise from the thread's principal, as in non-web callers.
        If System.Web.HttpContext.Current IsNot Nothing Then 
		item.Save(System.Web.HttpContext.Current.User.Identity.Name) 
    Else 
		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name) 
End If 

    End Sub

    ''' <summary>
    ''' Builds the record from the arguments without loading the stored row. Every column is
    ''' assigned, so callers must pass the existing CreatedOn and CreatedBy values if those are to
    ''' stay unchanged.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_RequisicaoPorSinistro As Integer, ByVal varData As DateTime, ByVal varNumero As Integer, ByVal varFk_RequisicaoPorSinistro_Sinistro As Integer, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String)
        Dim item As New RequisicaoPorSinistro()

        item.Pk_RequisicaoPorSinistro = varPk_RequisicaoPorSinistro

        item.Data = varData

        item.Numero = varNumero

        item.Fk_RequisicaoPorSinistro_Sinistro = varFk_RequisicaoPorSinistro_Sinistro

        item.CreatedOn = varCreatedOn

        item.ModifiedOn = varModifiedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew makes Save update the row identified by varPk_RequisicaoPorSinistro
        ' instead of inserting one.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then 
		item.Save(System.Web.HttpContext.Current.User.Identity.Name) 
    Else 
		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name) 
End If 

    End Sub


#End Region

#Region "Typed Columns"


    ''' <summary>
    ''' Each accessor returns the column at a fixed position, for example ModifiedByColumn at index
    ''' 7, the eighth Columns.Add. Reordering the adds in GetTableSchema silently changes what these
    ''' accessors return.
    ''' </summary>
    Public Shared ReadOnly Property Pk_RequisicaoPorSinistroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_RequisicaoPorSinistro_SinistroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property


#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names shared by the properties, the queries and the collection filters.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic Structure needs at least one instance member, which is why this field
        ''' exists.
        ''' </summary>
        Dim x As Integer

        Public Shared Pk_RequisicaoPorSinistro As String = "Pk_RequisicaoPorSinistro"
        Public Shared Data As String = "Data"
        Public Shared Numero As String = "Numero"
        Public Shared Fk_RequisicaoPorSinistro_Sinistro As String = "Fk_RequisicaoPorSinistro_Sinistro"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region

#Region "Shared Methods"

    ''' <summary>
    ''' Sets the primary keys.
    ''' </summary>
    Public Sub SetPKValues()
    End Sub
    ''' <summary>
    ''' Deep saves the specified RequisicaoPorSinistro.
    ''' </summary>
    Public Sub DeepSave()
        ' Saves only this record, with no user name passed; no related records are saved.
        Save()
    End Sub

#End Region

End Class
End Namespace
