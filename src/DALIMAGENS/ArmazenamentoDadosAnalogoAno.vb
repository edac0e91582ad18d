' Maps rows of the ArmazenamentoDadosAnalogoAno table in the dbo schema to an ActiveRecord object
' served by the SubSonicProviderImagens data provider. Every constructor and the Schema property
' first go through SetSQLProps, which builds the column schema once and registers it with the
' provider, so later loads and queries can find it. Typed properties read and write values by the
' names in the Columns structure, turning database NULLs into 0 or 1 January 1900, and paired
' HasValue properties expose or set the NULL state. The shared Insert and Update methods fill a
' fresh instance from their arguments and save it under the current web or thread user name. The
' typed column accessors pick schema columns by the position in which GetTableSchema added them.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
''' <summary>
''' This is an ActiveRecord class which wraps the ArmazenamentoDadosAnalogoAno table.
''' </summary>
<Serializable()> _
Partial Public Class ArmazenamentoDadosAnalogoAno
    Inherits ActiveRecord(Of ArmazenamentoDadosAnalogoAno)
    
#Region " Constructors "
  
    ''' <summary>
    ''' Creates an unsaved record: the schema has to exist before SetDefaults runs, and MarkNew
    ''' makes the next Save an insert rather than an update.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults; with True it calls
    ''' ForceDefaults instead, and with False no defaults are applied before MarkNew.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        MyBase.New()
		SetSQLProps
		If useDatabaseDefaults Then
			ForceDefaults()
		End If
		' MarkNew runs whichever branch is taken, so the record always starts as unsaved.
		MarkNew()
	End Sub
	
	Private Sub InitSetDefaults()
		SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Loads an existing row by primary key; defaults are applied first and then replaced by
    ''' whatever LoadByKey reads, and MarkNew is not called here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        MyBase.New()
		SetSQLProps()
		InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads the row where the named column equals columnValue; columnName should be one of the
    ''' names in the Columns structure, for example Columns.AnoLectivo.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        MyBase.New()
		SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Called at the start of every constructor and by Schema; the build is guarded inside
    ''' GetTableSchema, so repeated calls do no extra work.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    
#End Region

#Region " Schema and Query Accessor  "
	''' <summary>
	''' Builds the schema on first access, so shared members such as CreateQuery and the typed
	''' column properties work before any instance has been constructed.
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
        ' The inherited IsSchemaInitialized flag makes the build happen once per type; later calls
        ' return straight away.
        If Not IsSchemaInitialized Then        
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("ArmazenamentoDadosAnalogoAno", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPkArmazenamentoDadosAnalogoAno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Column order matters: the key is added first, so it is Schema.Columns(0); inserting
            ' or reordering any Columns.Add call shifts the indexes used by the typed column
            ' properties below.
            colvarPkArmazenamentoDadosAnalogoAno.ColumnName = "PK_ArmazenamentoDadosAnalogoAno"
            colvarPkArmazenamentoDadosAnalogoAno.DataType = DbType.Int32
            colvarPkArmazenamentoDadosAnalogoAno.MaxLength = 0
            ' AutoIncrement marks the key as generated by the database, which is why Insert never
            ' sets it while Update has to supply it.
            colvarPkArmazenamentoDadosAnalogoAno.AutoIncrement = True
            colvarPkArmazenamentoDadosAnalogoAno.IsNullable = False
            colvarPkArmazenamentoDadosAnalogoAno.IsPrimaryKey = True
            colvarPkArmazenamentoDadosAnalogoAno.IsForeignKey = False
            colvarPkArmazenamentoDadosAnalogoAno.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarPkArmazenamentoDadosAnalogoAno)
            
            Dim colvarFkAno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkAno.ColumnName = "FK_Ano"
            colvarFkAno.DataType = DbType.Int32
            colvarFkAno.MaxLength = 0
            colvarFkAno.AutoIncrement = False
            ' Every non-key column allows NULL; the integer and date ones get HasValue companion
            ' properties, while the string ones simply return Nothing.
            colvarFkAno.IsNullable = True
            colvarFkAno.IsPrimaryKey = False
            ' IsForeignKey is False despite the FK_ prefix, so this schema declares no relation
            ' for the column.
            colvarFkAno.IsForeignKey = False
            colvarFkAno.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarFkAno)
            
            Dim colvarValor1P As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValor1P.ColumnName = "Valor1P"
            colvarValor1P.DataType = DbType.Int32
            colvarValor1P.MaxLength = 0
            colvarValor1P.AutoIncrement = False
            colvarValor1P.IsNullable = True
            colvarValor1P.IsPrimaryKey = False
            colvarValor1P.IsForeignKey = False
            colvarValor1P.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarValor1P)
            
            Dim colvarValor2P As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValor2P.ColumnName = "Valor2P"
            colvarValor2P.DataType = DbType.Int32
            colvarValor2P.MaxLength = 0
            colvarValor2P.AutoIncrement = False
            colvarValor2P.IsNullable = True
            colvarValor2P.IsPrimaryKey = False
            colvarValor2P.IsForeignKey = False
            colvarValor2P.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarValor2P)
            
            Dim colvarValor3P As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValor3P.ColumnName = "Valor3P"
            colvarValor3P.DataType = DbType.Int32
            colvarValor3P.MaxLength = 0
            colvarValor3P.AutoIncrement = False
            colvarValor3P.IsNullable = True
            colvarValor3P.IsPrimaryKey = False
            colvarValor3P.IsForeignKey = False
            colvarValor3P.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarValor3P)
            
            Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = True
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarAnoLectivo)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' AnsiString with MaxLength 50 maps to a non-Unicode text column of at most 50
            ' characters; ModifiedBy below is declared the same way.
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarModifiedBy)
            
            ' Once BaseSchema is set, Schema returns it without rebuilding.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderImagens").AddSchema("ArmazenamentoDadosAnalogoAno",schemaTable)
        End If
    End Sub
    
#End Region

#Region "Querying"

    ''' <summary>
    ''' Goes through Schema rather than BaseSchema, so the table schema is built on demand before
    ''' the query uses it.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region " Props"
  
    ''' <summary>
    ''' The key has no HasValue companion because its column is not nullable, so it is read as a
    ''' plain Integer.
    ''' </summary>
    <XmlAttribute("Pk_ArmazenamentoDadosAnalogoAno")> _
    Public Property Pk_ArmazenamentoDadosAnalogoAno() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ArmazenamentoDadosAnalogoAno)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ArmazenamentoDadosAnalogoAno, value)
        End Set
    End Property
    
    <XmlAttribute("Fk_Ano")> _
    Public Property Fk_Ano() As Integer
        Get
            ' A database NULL reads as 0, so 0 alone cannot tell NULL from a stored zero;
            ' Fk_AnoHasValue makes that distinction.
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Ano)
            If Not val.HasValue Then
                Return 0
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Always writes a non-null value; to store NULL, set Fk_AnoHasValue to False instead.
            SetColumnValue(Columns.Fk_Ano, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_AnoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Ano).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            
		  Dim val as Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Ano)
		  ' False clears the column to NULL, while True only fills a NULL column with 0 and leaves
		  ' an existing value alone. Example: with FK_Ano = 7, setting True keeps 7; setting False
		  ' makes it NULL, and Fk_Ano then reads 0.
		  If Not value Then
			SetColumnValue(Columns.Fk_Ano, Nothing)
		  ElseIf value And Not val.HasValue Then
			SetColumnValue(Columns.Fk_Ano, 0)
		  End If        
        End Set
    End Property
    
    <XmlAttribute("Valor1P")> _
    Public Property Valor1P() As Integer
        Get
            ' Same NULL-to-0 rule as Fk_Ano: a NULL Valor1P reads 0 while Valor1PHasValue reads
            ' False.
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Valor1P)
            If Not val.HasValue Then
                Return 0
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Valor1P, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Valor1PHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Valor1P).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            
		  Dim val as Integer? = GetColumnValue(Of Integer?)(Columns.Valor1P)
		  ' Same rule as Fk_AnoHasValue: False stores NULL, and True turns only a NULL into 0.
		  If Not value Then
			SetColumnValue(Columns.Valor1P, Nothing)
		  ElseIf value And Not val.HasValue Then
			SetColumnValue(Columns.Valor1P, 0)
		  End If        
        End Set
    End Property
    
    <XmlAttribute("Valor2P")> _
    Public Property Valor2P() As Integer
        Get
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Valor2P)
            If Not val.HasValue Then
                Return 0
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Valor2P, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Valor2PHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Valor2P).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            
		  Dim val as Integer? = GetColumnValue(Of Integer?)(Columns.Valor2P)
		  If Not value Then
			SetColumnValue(Columns.Valor2P, Nothing)
		  ElseIf value And Not val.HasValue Then
			SetColumnValue(Columns.Valor2P, 0)
		  End If        
        End Set
    End Property
    
    <XmlAttribute("Valor3P")> _
    Public Property Valor3P() As Integer
        Get
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Valor3P)
            If Not val.HasValue Then
                Return 0
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Valor3P, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Valor3PHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Valor3P).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            
		  Dim val as Integer? = GetColumnValue(Of Integer?)(Columns.Valor3P)
		  If Not value Then
			SetColumnValue(Columns.Valor3P, Nothing)
		  ElseIf value And Not val.HasValue Then
			SetColumnValue(Columns.Valor3P, 0)
		  End If        
        End Set
    End Property
    
    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As Integer
        Get
            ' Reading 0 here while AnoLectivoHasValue is False means the column is NULL, not a
            ' stored 0.
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
            If Not val.HasValue Then
                Return 0
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property AnoLectivoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.AnoLectivo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            
		  Dim val as Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
		  If Not value Then
			SetColumnValue(Columns.AnoLectivo, Nothing)
		  ElseIf value And Not val.HasValue Then
			SetColumnValue(Columns.AnoLectivo, 0)
		  End If        
        End Set
    End Property
    
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A NULL date reads as 1 January 1900 rather than DateTime.MinValue, so compare
            ' against that date or check CreatedOnHasValue.
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not val.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As DateTime)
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
        Set(ByVal value As Boolean)
            
		  Dim val as DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
		  ' Setting True on a NULL date stores 1 January 1900, the same value the getter already
		  ' reports for NULL, so CreatedOn looks unchanged even though the column is no longer
		  ' NULL.
		  If Not value Then
			SetColumnValue(Columns.CreatedOn, Nothing)
		  ElseIf value And Not val.HasValue Then
			SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1) )
		  End If        
        End Set
    End Property
    
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' No default is substituted here: a NULL column comes back as Nothing.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not val.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As DateTime)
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
        Set(ByVal value As Boolean)
            
		  Dim val as DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
		  ' Mirrors CreatedOnHasValue, with 1 January 1900 as the value stored when True is set on
		  ' a NULL column.
		  If Not value Then
			SetColumnValue(Columns.ModifiedOn, Nothing)
		  ElseIf value And Not val.HasValue Then
			SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1) )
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
    
#End Region


    
#Region " Shared Insert, Update, Delete Methods "
	
    ''' <summary>
    ''' Builds a new record from every non-key column and saves it; each property setter writes a
    ''' value, so no column can be left NULL through this method, and the key is left for the
    ''' database to assign.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Ano As Integer,ByVal varValor1P As Integer,ByVal varValor2P As Integer,ByVal varValor3P As Integer,ByVal varAnoLectivo As Integer,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String)
	    Dim item As New ArmazenamentoDadosAnalogoAno()
	    
        item.Fk_Ano = varFk_Ano
        
        item.Valor1P = varValor1P
        
        item.Valor2P = varValor2P
        
        item.Valor3P = varValor3P
        
        item.AnoLectivo = varAnoLectivo
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
		' Outside a web request HttpContext.Current is Nothing, so the user name passed to Save
		' comes from the current thread's principal instead.
		If System.Web.HttpContext.Current IsNot Nothing then
        	item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
        	item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If	    	
	End Sub
	
    ''' <summary>
    ''' Overwrites every column of the row with the given key without loading it first, so CreatedOn
    ''' and CreatedBy are replaced by the arguments rather than kept from the stored row.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ArmazenamentoDadosAnalogoAno As Integer,ByVal varFk_Ano As Integer,ByVal varValor1P As Integer,ByVal varValor2P As Integer,ByVal varValor3P As Integer,ByVal varAnoLectivo As Integer,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String)
		Dim item As New ArmazenamentoDadosAnalogoAno()
		
        item.Pk_ArmazenamentoDadosAnalogoAno = varPk_ArmazenamentoDadosAnalogoAno
        
        item.Fk_Ano = varFk_Ano
        
        item.Valor1P = varValor1P
        
        item.Valor2P = varValor2P
        
        item.Valor3P = varValor3P
        
        item.AnoLectivo = varAnoLectivo
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        ' Marking the instance as not new makes Save issue an update keyed on
        ' Pk_ArmazenamentoDadosAnalogoAno instead of an insert; without this line the
        ' constructor's MarkNew would make Save insert a new row.
        item.IsNew = False
        
		If System.Web.HttpContext.Current IsNot Nothing then
		 	item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
        	item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If		
    End Sub
	
#End Region

#Region " Typed Columns "

    ''' <summary>
    ''' Indexes follow the order of the Columns.Add calls in GetTableSchema: 0 is the key, 1 is
    ''' FK_Ano, and so on up to 9 for ModifiedBy.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ArmazenamentoDadosAnalogoAnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Valor1PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Valor2PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Valor3PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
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

#End Region

	#Region "Columns Struct"
	''' <summary>
	''' Holds the exact column names used by the properties and the LoadByParam constructor; each
	''' must match a ColumnName set in GetTableSchema, e.g. the field
	''' Pk_ArmazenamentoDadosAnalogoAno holds "PK_ArmazenamentoDadosAnalogoAno".
	''' </summary>
	Public Structure Columns
		
		
		''' <summary>
		''' A Visual Basic structure must declare at least one instance member, and this field is
		''' that member; every column name below is shared.
		''' </summary>
		Public x As Integer
        Public Shared Pk_ArmazenamentoDadosAnalogoAno As String = "PK_ArmazenamentoDadosAnalogoAno"
        
        Public Shared Fk_Ano As String = "FK_Ano"
        
        Public Shared Valor1P As String = "Valor1P"
        
        Public Shared Valor2P As String = "Valor2P"
        
        Public Shared Valor3P As String = "Valor3P"
        
        Public Shared AnoLectivo As String = "AnoLectivo"
        
        Public Shared CreatedOn As String = "CreatedOn"
        
        Public Shared CreatedBy As String = "CreatedBy"
        
        Public Shared ModifiedOn As String = "ModifiedOn"
        
        Public Shared ModifiedBy As String = "ModifiedBy"
        
	End Structure
	#End Region
End Class
End Namespace
