' Maps the FM_Ausencia table to the Ausencium ActiveRecord type and adds AusenciumCollection, a
' list of those records that can be narrowed in memory. Each record holds a generated key and
' links to FM_Sumario and FM_AlunosTurmas through fk_Sumario_FModular and fk_AlunoTurma_FModular.
' It also holds a third integer, fk_FormacaoModular_FModular, that the schema does not mark as a
' foreign key, along with the Ausencia and Presenca text values and the creation and modification
' dates and user names. SetSQLProps builds the schema once, stores it in BaseSchema and registers
' it with the SubSonicProviderFModulares provider before the properties, shared column accessors
' or CreateQuery use it. The AlunosTurma and Sumario properties turn the two foreign keys into
' related records, Insert and Update save rows under the current user's name, and Filter removes
' loaded items that fail the collection's equality conditions.
Option Explicit On
Option Infer Off

Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.ComponentModel.DataAnnotations.Schema
Imports System.Xml.Serialization
Imports InovarMais.Core.Resources

Namespace LorroTix.DALFormacoes
''' <summary>
''' Strongly-typed collection for the Ausencium class.
''' </summary>
<Serializable()> _
Public Class AusenciumCollection
  Inherits ActiveList(Of Ausencium, AusenciumCollection)
  Public Sub New()
  End Sub
  
  ''' <summary>
  ''' Checks the items already in this list against the Where conditions held in wheres and removes
  ''' those that fail, all in memory and without running a query.
  ''' </summary>
  Public Function Filter() As AusenciumCollection
        ' Walking from the last index down keeps the indexes of the items not yet visited valid
        ' when an item is removed.
        for i as integer = Me.Count - 1 To 0 Step -1
            Dim item As Ausencium = Me(i)
            ' An item is removed as soon as any one condition fails, so every condition must hold
            ' for the item to stay.
            For Each wh As Where In wheres
                Dim bRemove As Boolean = false
                ' The where's ColumnName is looked up as a property name, ignoring case. It
                ' must spell a property of Ausencium apart from case, so Fk_Sumario_FModular and
                ' the database name fk_Sumario_FModular both match.
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                ' A property that cannot be read supplies no value to compare, so its condition is
                ' skipped and cannot remove the item.
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Only Comparison.Equals is tested; any other comparison leaves bRemove False
                    ' and keeps the item.
                    Select Case wh.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares boxed values by type as well as by value. An
                            ' Integer property holding 5 does not equal a Long parameter of 5, so
                            ' that item is removed.
                            If Not Object.Equals(val, wh.ParameterValue) Then
                                bRemove = true
                            End If
                    End Select
                End If
                If bRemove Then
	                ' Exit For leaves the condition loop once the item is gone, since the
	                ' remaining conditions would test an item that is no longer in the list.
	                Me.Remove(item)
	                Exit For
                End If
            Next
        Next
        ' Returns the same list that was changed, so calls can be chained.
        Return Me
  End Function
  
End Class

''' <summary>
''' This is an ActiveRecord class which wraps the FM_Ausencia table.
''' </summary>
<Serializable()> _
Public Class Ausencium
    Inherits ActiveRecord(Of Ausencium)
    
    #Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Creates an unsaved record: the schema is ensured first, SetDefaults fills column defaults,
    ''' and MarkNew makes a later Save insert a row.
    ''' </summary>
    Public Sub New()
      MyBase.New()
      SetSQLProps
      InitSetDefaults
      MarkNew
    End Sub
    
    ''' <summary>
    ''' SetDefaults is skipped here. True calls ForceDefaults in its place, and False applies no
    ''' defaults before MarkNew.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
      SetSQLProps
      if useDatabaseDefaults then
        ForceDefaults
      End If
      MarkNew
    End Sub
    
    Private Sub InitSetDefaults()
      SetDefaults
    End Sub
    
    ''' <summary>
    ''' Defaults are applied before LoadByKey fetches the row whose Pk_Ausencia equals keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
      SetSQLProps
      InitSetDefaults()
      LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' columnName must be a database column name, for example Columns.Fk_Sumario_FModular, which
    ''' holds the lower-case fk_ spelling.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Every constructor calls this first, so BaseSchema exists before defaults are applied or a
    ''' row is loaded.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
      GetTableSchema()
    End Sub
    
    #End Region

    
    #Region ".Schema Access"
    
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Lets shared members such as CreateQuery and the column accessors build the schema
            ' before any instance exists.
            If BaseSchema Is Nothing then
                SetSQLProps
            End If
            Return BaseSchema
        End Get
    End Property
    
    Private Shared Sub GetTableSchema()
        ' The build and the provider registration happen only once; later calls find
        ' IsSchemaInitialized set and do nothing.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("FM_Ausencia", TableType.Table, DataService.GetInstance("SubSonicProviderFModulares"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarPk_Ausencia As New TableSchema.TableColumn(schema)
            colvarPk_Ausencia.ColumnName = "Pk_Ausencia"
            colvarPk_Ausencia.DataType = DbType.Int32
            colvarPk_Ausencia.MaxLength = 0
            ' The database generates the key, so Insert leaves Pk_Ausencia unset and only Update
            ' assigns it.
            colvarPk_Ausencia.AutoIncrement = true
            colvarPk_Ausencia.IsNullable = false
            colvarPk_Ausencia.IsPrimaryKey = true
            colvarPk_Ausencia.IsForeignKey = false
            colvarPk_Ausencia.IsReadOnly = false
            schema.Columns.Add(colvarPk_Ausencia)
            
            Dim colvarFk_Sumario_FModular As New TableSchema.TableColumn(schema)
            ' The database column begins with a lower-case f, unlike the Fk_Sumario_FModular
            ' property, so code that looks up the column by property name must ignore case.
            colvarFk_Sumario_FModular.ColumnName = "fk_Sumario_FModular"
            colvarFk_Sumario_FModular.DataType = DbType.Int32
            colvarFk_Sumario_FModular.MaxLength = 0
            colvarFk_Sumario_FModular.AutoIncrement = false
            colvarFk_Sumario_FModular.IsNullable = false
            colvarFk_Sumario_FModular.IsPrimaryKey = false
            colvarFk_Sumario_FModular.IsForeignKey = true
            colvarFk_Sumario_FModular.IsReadOnly = false
            ' ((0)) is the table's default expression, giving this required key a value of 0 when
            ' none is supplied.
            colvarFk_Sumario_FModular.DefaultSetting = "((0))"
            ' Marks the column as referring to FM_Sumario, the table behind the Sumario property
            ' below.
            colvarFk_Sumario_FModular.ForeignKeyTableName = "FM_Sumario"
            schema.Columns.Add(colvarFk_Sumario_FModular)
            
            Dim colvarFk_AlunoTurma_FModular As New TableSchema.TableColumn(schema)
            colvarFk_AlunoTurma_FModular.ColumnName = "fk_AlunoTurma_FModular"
            colvarFk_AlunoTurma_FModular.DataType = DbType.Int32
            colvarFk_AlunoTurma_FModular.MaxLength = 0
            colvarFk_AlunoTurma_FModular.AutoIncrement = false
            colvarFk_AlunoTurma_FModular.IsNullable = false
            colvarFk_AlunoTurma_FModular.IsPrimaryKey = false
            colvarFk_AlunoTurma_FModular.IsForeignKey = true
            colvarFk_AlunoTurma_FModular.IsReadOnly = false
            colvarFk_AlunoTurma_FModular.DefaultSetting = "((0))"
            ' Links to FM_AlunosTurmas, the table behind the AlunosTurma property below.
            colvarFk_AlunoTurma_FModular.ForeignKeyTableName = "FM_AlunosTurmas"
            schema.Columns.Add(colvarFk_AlunoTurma_FModular)
            
            Dim colvarAusencia As New TableSchema.TableColumn(schema)
            colvarAusencia.ColumnName = "Ausencia"
            colvarAusencia.DataType = DbType.AnsiString
            colvarAusencia.MaxLength = 200
            colvarAusencia.AutoIncrement = false
            ' Ausencia is required text of up to 200 characters, while Presenca further down
            ' accepts null.
            colvarAusencia.IsNullable = false
            colvarAusencia.IsPrimaryKey = false
            colvarAusencia.IsForeignKey = false
            colvarAusencia.IsReadOnly = false
            schema.Columns.Add(colvarAusencia)
            
            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = false
            colvarCreatedOn.IsNullable = false
            colvarCreatedOn.IsPrimaryKey = false
            colvarCreatedOn.IsForeignKey = false
            colvarCreatedOn.IsReadOnly = false
            ' (getdate()) is the SQL Server current-time expression used as this column's default;
            ' ModifiedOn carries the same default.
            colvarCreatedOn.DefaultSetting = "(getdate())"
            schema.Columns.Add(colvarCreatedOn)
            
            Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = false
            colvarModifiedOn.IsNullable = false
            colvarModifiedOn.IsPrimaryKey = false
            colvarModifiedOn.IsForeignKey = false
            colvarModifiedOn.IsReadOnly = false
            colvarModifiedOn.DefaultSetting = "(getdate())"
            schema.Columns.Add(colvarModifiedOn)
            
            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = false
            ' Only CreatedBy, ModifiedBy and Presenca accept null in this table.
            colvarCreatedBy.IsNullable = true
            colvarCreatedBy.IsPrimaryKey = false
            colvarCreatedBy.IsForeignKey = false
            colvarCreatedBy.IsReadOnly = false
            schema.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = false
            colvarModifiedBy.IsNullable = true
            colvarModifiedBy.IsPrimaryKey = false
            colvarModifiedBy.IsForeignKey = false
            colvarModifiedBy.IsReadOnly = false
            schema.Columns.Add(colvarModifiedBy)
            
            Dim colvarFk_FormacaoModular_FModular As New TableSchema.TableColumn(schema)
            colvarFk_FormacaoModular_FModular.ColumnName = "fk_FormacaoModular_FModular"
            colvarFk_FormacaoModular_FModular.DataType = DbType.Int32
            colvarFk_FormacaoModular_FModular.MaxLength = 0
            colvarFk_FormacaoModular_FModular.AutoIncrement = false
            colvarFk_FormacaoModular_FModular.IsNullable = false
            colvarFk_FormacaoModular_FModular.IsPrimaryKey = false
            ' Although it is named like the two foreign keys, this column is not marked as a
            ' foreign key and has no ForeignKeyTableName, and the class has no related-record
            ' property for it.
            colvarFk_FormacaoModular_FModular.IsForeignKey = false
            colvarFk_FormacaoModular_FModular.IsReadOnly = false
            colvarFk_FormacaoModular_FModular.DefaultSetting = "((0))"
            schema.Columns.Add(colvarFk_FormacaoModular_FModular)
            
            Dim colvarPresenca As New TableSchema.TableColumn(schema)
            colvarPresenca.ColumnName = "Presenca"
            colvarPresenca.DataType = DbType.AnsiString
            colvarPresenca.MaxLength = 200
            colvarPresenca.AutoIncrement = false
            colvarPresenca.IsNullable = true
            colvarPresenca.IsPrimaryKey = false
            colvarPresenca.IsForeignKey = false
            colvarPresenca.IsReadOnly = false
            schema.Columns.Add(colvarPresenca)
            
            ' Once BaseSchema is set, the Schema property returns it without rebuilding.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderFModulares").AddSchema("FM_Ausencia",schema)
        End If
    End Sub
    
    #End Region
    
    #Region "Query Accessor"
	''' <summary>
	''' Reading Schema ensures the table schema exists before the Query is built on it.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
    #End Region
    
    #Region ".Properties"
    
    <XmlAttribute("Pk_Ausencia")>
    Public Property Pk_Ausencia As Integer 
        Get
            ' Each property reads and writes the record's column values by the name held in
            ' Columns, so the properties and the schema are linked only through those strings.
            Return GetColumnValue(Of Integer)(Columns.Pk_Ausencia)
        End Get
        Set
            SetColumnValue(Columns.Pk_Ausencia, value)
        End Set
    End Property
    
    ''' <summary>
    ''' The XML attribute and the property use the capital F spelling, while the value is stored
    ''' under the database's lower-case fk_ column name.
    ''' </summary>
    <XmlAttribute("Fk_Sumario_FModular")>
    Public Property Fk_Sumario_FModular As Integer 
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Sumario_FModular)
        End Get
        Set
            SetColumnValue(Columns.Fk_Sumario_FModular, value)
        End Set
    End Property
    
    <XmlAttribute("Fk_AlunoTurma_FModular")>
    Public Property Fk_AlunoTurma_FModular As Integer 
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_AlunoTurma_FModular)
        End Get
        Set
            SetColumnValue(Columns.Fk_AlunoTurma_FModular, value)
        End Set
    End Property
    
    <XmlAttribute("Ausencia")>
    Public Property Ausencia As String 
        Get
            Return GetColumnValue(Of String)(Columns.Ausencia)
        End Get
        Set
            SetColumnValue(Columns.Ausencia, value)
        End Set
    End Property
    
    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn As Date 
        Get
            Return GetColumnValue(Of Date)(Columns.CreatedOn)
        End Get
        Set
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn As Date 
        Get
            Return GetColumnValue(Of Date)(Columns.ModifiedOn)
        End Get
        Set
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy As String 
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    
    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy As String 
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
    
    <XmlAttribute("Fk_FormacaoModular_FModular")>
    Public Property Fk_FormacaoModular_FModular As Integer 
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_FormacaoModular_FModular)
        End Get
        Set
            SetColumnValue(Columns.Fk_FormacaoModular_FModular, value)
        End Set
    End Property
    
    <XmlAttribute("Presenca")>
    Public Property Presenca As String 
        Get
            Return GetColumnValue(Of String)(Columns.Presenca)
        End Get
        Set
            SetColumnValue(Columns.Presenca, value)
        End Set
    End Property
    
    #End Region
    
    
    #Region "ForeignKey Properties"
    
    ''' <summary>
    ''' Returns a AlunosTurma ActiveRecord object related to this Ausencium
    ''' </summary>
    Public Property AlunosTurma As AlunosTurma
        Get
            ' Each read calls AlunosTurma.FetchByID with the current fk_AlunoTurma_FModular value,
            ' so the related record is fetched again on every access and nothing is cached here.
            Return AlunosTurma.FetchByID(Me.Fk_AlunoTurma_FModular)
        End Get
        Set(Value As AlunosTurma)
            ' Only the related record's Pk_AlunosTurmas is copied into the column, by its literal
            ' database name; the AlunosTurma object itself is neither kept nor saved, and the key
            ' must be saved with this record.
            SetColumnValue("fk_AlunoTurma_FModular", Value.Pk_AlunosTurmas)
        End Set
    End Property
    
    
    ''' <summary>
    ''' Returns a Sumario ActiveRecord object related to this Ausencium
    ''' </summary>
    Public Property Sumario As Sumario
        Get
            ' Calls Sumario.FetchByID with the current fk_Sumario_FModular value on every read.
            Return Sumario.FetchByID(Me.Fk_Sumario_FModular)
        End Get
        Set(Value As Sumario)
            ' Copies only Pk_Sumario into the column; the Sumario object is not kept or saved.
            SetColumnValue("fk_Sumario_FModular", Value.Pk_Sumario)
        End Set
    End Property
    
    #End Region
    
    
    
    #Region "ObjectDataSource support"
    
    
	''' <summary>
	''' Inserts a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Insert(varFk_Sumario_FModular As Integer,varFk_AlunoTurma_FModular As Integer,varAusencia As String,varCreatedOn As Date,varModifiedOn As Date,varCreatedBy As String,varModifiedBy As String,varFk_FormacaoModular_FModular As Integer,varPresenca As String)
	    ' A new Ausencium is marked new, so Save inserts a row. The key is left for the database,
	    ' and all other columns come from the arguments.
	    Dim item As New Ausencium()
	    
        item.Fk_Sumario_FModular = varFk_Sumario_FModular
        
        item.Fk_AlunoTurma_FModular = varFk_AlunoTurma_FModular
        
        item.Ausencia = varAusencia
        
        item.CreatedOn = varCreatedOn
        
        item.ModifiedOn = varModifiedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedBy = varModifiedBy
        
        item.Fk_FormacaoModular_FModular = varFk_FormacaoModular_FModular
        
        item.Presenca = varPresenca
        
	    
	    ' Within a web request, the HTTP context user's name is passed to Save; outside one, the
	    ' current thread principal's name is used.
	    If Not System.Web.HttpContext.Current Is Nothing Then
             item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
             item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
	End Sub
	
	''' <summary>
	''' Updates a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Update(varPk_Ausencia As Integer,varFk_Sumario_FModular As Integer,varFk_AlunoTurma_FModular As Integer,varAusencia As String,varCreatedOn As Date,varModifiedOn As Date,varCreatedBy As String,varModifiedBy As String,varFk_FormacaoModular_FModular As Integer,varPresenca As String)
	    ' Builds a detached record from the arguments instead of loading the existing row, so
	    ' every column, including CreatedOn and CreatedBy, is written from the values passed in.
	    Dim item As New Ausencium()
	    
	    item.Pk_Ausencia = varPk_Ausencia
	    
        item.Fk_Sumario_FModular = varFk_Sumario_FModular
        
        item.Fk_AlunoTurma_FModular = varFk_AlunoTurma_FModular
        
        item.Ausencia = varAusencia
        
        item.CreatedOn = varCreatedOn
        
        item.ModifiedOn = varModifiedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedBy = varModifiedBy
        
        item.Fk_FormacaoModular_FModular = varFk_FormacaoModular_FModular
        
        item.Presenca = varPresenca
        
	    ' Clearing IsNew after the key is set makes Save update the row with this Pk_Ausencia
	    ' instead of inserting one.
	    item.IsNew = false
	    
	    If Not System.Web.HttpContext.Current Is Nothing Then
             item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
             item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
	End Sub
    
    #End Region
    
    
    #Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names; the three fk_ entries keep the database's lower-case
    ''' spelling, which differs from the property names.
    ''' </summary>
    Public Structure Columns
        
        ''' <summary>
        ''' A VB Structure must have at least one instance member, and shared fields do not count; x
        ''' meets that need and holds no data.
        ''' </summary>
        Dim x As Integer
        
        Public Shared Pk_Ausencia As String = "Pk_Ausencia"
        
        Public Shared Fk_Sumario_FModular As String = "fk_Sumario_FModular"
        
        Public Shared Fk_AlunoTurma_FModular As String = "fk_AlunoTurma_FModular"
        
        Public Shared Ausencia As String = "Ausencia"
        
        Public Shared CreatedOn As String = "CreatedOn"
        
        Public Shared ModifiedOn As String = "ModifiedOn"
        
        Public Shared CreatedBy As String = "CreatedBy"
        
        Public Shared ModifiedBy As String = "ModifiedBy"
        
        Public Shared Fk_FormacaoModular_FModular As String = "fk_FormacaoModular_FModular"
        
        Public Shared Presenca As String = "Presenca"
        
        
    End Structure
    
    #End Region
    
    
    #Region "IActiveRecord Members"
	Public Shared ReadOnly Property Pk_AusenciaColumn() As TableSchema.TableColumn
		Get
			' These indexes follow the order of the Add calls in GetTableSchema, for example 8 for
			' fk_FormacaoModular_FModular, so changing that order changes what each accessor
			' returns.
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_Sumario_FModularColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_AlunoTurma_FModularColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property AusenciaColumn() As TableSchema.TableColumn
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
	
	Public Shared ReadOnly Property Fk_FormacaoModular_FModularColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property
	
	Public Shared ReadOnly Property PresencaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	
    #End Region
    
End Class
End Namespace
