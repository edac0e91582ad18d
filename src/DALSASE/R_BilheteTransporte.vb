' Maps the T_BilheteTransporte table through SubSonic: BilheteTransporte is an ActiveRecord row
' whose typed properties read and write named column values, and BilheteTransporteCollection is
' the matching list with an in-memory Filter. The table schema is built once by GetTableSchema,
' stored in BaseSchema and registered with the provider. Every constructor, the Schema property
' and CreateQuery reach that schema through SetSQLProps. Column names live in the Columns
' structure, and the typed column accessors index Schema.Columns by the order in which
' GetTableSchema adds them. Insert and Update fill a fresh record and save it under the current
' user's name.
Option Explicit On 
Option Strict On

Imports System
Imports System.Data
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
    '''<summary>
    ''' Strongly-typed collection for the BilheteTransporte class.
    '''</summary>
    <Serializable()> _
    Public Class BilheteTransporteCollection
        Inherits ActiveList(Of BilheteTransporte, BilheteTransporteCollection)
        ''' <summary>
        ''' An empty collection; items come from the ActiveList base, which also owns the wheres
        ''' list that Filter reads.
        ''' </summary>
        Public Sub New()
        End Sub
        
        'FOR THIS TO WORK:
        'This method only works on the current page of the collection
        '#1 - create a Where object and add it to the current collection Wheres array
        
        Public Function Filter() As BilheteTransporteCollection
             ' Walks backwards so that removing the item at index i only shifts items already
             ' visited. For example, with Count = 3, removing index 2 leaves indexes 0 and 1
             ' unchanged for the next passes.
             for i as Integer= Me.Count - 1 to 0 step -1
                ' Each item is checked against every Where in turn, and the first failing Where
                ' removes it.
                Dim item as BilheteTransporte =Me(i)
                ' An item stays only if it passes every Where. With a single Where NumeroCarteira
                ' Equals "A", an item holding "B" is removed and one holding "A" is kept.
                For Each wh as Where In wheres
                    ' True means this Where rejects the item. It starts False, so any Where whose
                    ' comparison is not handled below never removes anything.
                    Dim columnValue As Boolean = False
                    ' wh.ColumnName must be the property name as spelled on the class, apart
                    ' from case, such as "Pk_BilheteTransporte" or the column name
                    ' "PK_BilheteTransporte". GetProperty matches ignoring case and returns
                    ' Nothing when no property has that name.
                    Dim pi As PropertyInfo = item.GetType().GetProperty(wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    ' Only readable properties are compared; a write-only property leaves
                    ' columnValue False and the item is kept for this Where.
                    if pi.CanRead then
                        ' The value is read through the typed property, so a null DateTime column
                        ' arrives here as the getter's fixed default and a null Integer column as
                        ' 0, not as Nothing.
                        Dim val As Object = pi.GetValue(item,nothing)
                        ' Only Comparison.Equals is handled, and other comparison kinds fall
                        ' through without marking the item.
                        Select Case wh.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares boxed values, so a ParameterValue of a
                                ' different type, such as a Long 5 against an Integer 5, counts as
                                ' not equal and removes the item.
                                If Not Object.Equals(val, wh.ParameterValue) Then
                                    columnValue = true
                                End If
                        End Select
                    End If
                    ' Once one Where rejects the item there is no point testing the rest.
                    If columnValue Then
                        ' Removes by item rather than by index i.
                        Me.Remove(item)
                        ' Leaves the Where loop at once, since the item is no longer in the
                        ' collection and the other Where entries would test a removed item.
                        Exit For
                    End If
                Next
            Next
            ' Returns the same instance after removing items in place, so calls can be chained.
            Return Me
        End Function
        
    End Class
    '''<summary>
    ''' This is an ActiveRecord class which wraps the T_BilheteTransporte table.
    '''</summary>
    <Serializable()> _
    Public Class BilheteTransporte
        Inherits ActiveRecord(Of BilheteTransporte)
        
        #Region ".ctors and Default Settings"
        
        ''' <summary>
        ''' A new, unsaved record: the schema is built, column defaults are applied, and MarkNew
        ''' flags it so a later Save inserts it.
        ''' </summary>
        Public Sub New()
            ' Runs first in every constructor so the table schema exists and is registered before
            ' any later step uses it.
            SetSQLProps
            InitSetDefaults
            MarkNew
        End Sub
        
        ''' <summary>
        ''' When useDatabaseDefaults is False, neither ForceDefaults nor SetDefaults runs, unlike
        ''' the parameterless constructor, which always applies SetDefaults.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps
            if useDatabaseDefaults then
                ForceDefaults()
            End If
            MarkNew()
        End Sub
        
        ''' <summary>
        ''' A thin wrapper so the constructors share one call for applying defaults.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults
        End Sub
        
        ''' <summary>
        ''' Applies defaults first; LoadByKey then fills the record from the row whose primary key,
        ''' PK_BilheteTransporte, equals keyID.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps
            InitSetDefaults
            LoadByKey(keyID)
        End Sub
        
        ''' <summary>
        ''' columnName should be a database column name, such as a value from the Columns structure.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps
            InitSetDefaults
            LoadByParam(columnName,columnValue)
        End Sub
        
        ''' <summary>
        ''' Shared, so it can run from the Schema property before any instance exists.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
        #End Region
        
        #Region "Schema and Query Accessor"
        ''' <summary>
        ''' Builds the schema on first access when BaseSchema is still Nothing; later calls return
        ''' the same cached table.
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
        ''' The IsSchemaInitialized check means the columns are declared and registered once,
        ''' however many records are created.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("T_BilheteTransporte", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' Columns must be added in this order: the typed column accessors read them by
                ' position, from 0 for PK_BilheteTransporte to 8 for ModifiedBy.
                schema.Columns = new TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
                Dim colvarPkBilheteTransporte As New TableSchema.TableColumn(schema)
                colvarPkBilheteTransporte.ColumnName = "PK_BilheteTransporte"
                colvarPkBilheteTransporte.DataType = DbType.Int32
                colvarPkBilheteTransporte.MaxLength = 0
                ' AutoIncrement with IsPrimaryKey marks the key as generated by the database.
                colvarPkBilheteTransporte.AutoIncrement = true
                colvarPkBilheteTransporte.IsNullable = false
                colvarPkBilheteTransporte.IsPrimaryKey = true
                colvarPkBilheteTransporte.IsForeignKey = false
                colvarPkBilheteTransporte.IsReadOnly = false
                schema.Columns.Add(colvarPkBilheteTransporte)
                
                Dim colvarFkFichaTransporte As New TableSchema.TableColumn(schema)
                colvarFkFichaTransporte.ColumnName = "FK_FichaTransporte"
                colvarFkFichaTransporte.DataType = DbType.Int32
                colvarFkFichaTransporte.MaxLength = 0
                colvarFkFichaTransporte.AutoIncrement = false
                colvarFkFichaTransporte.IsNullable = true
                colvarFkFichaTransporte.IsPrimaryKey = false
                colvarFkFichaTransporte.IsForeignKey = false
                colvarFkFichaTransporte.IsReadOnly = false
                schema.Columns.Add(colvarFkFichaTransporte)
                
                Dim colvarDataRequisicao As New TableSchema.TableColumn(schema)
                colvarDataRequisicao.ColumnName = "DataRequisicao"
                colvarDataRequisicao.DataType = DbType.DateTime
                colvarDataRequisicao.MaxLength = 0
                colvarDataRequisicao.AutoIncrement = false
                colvarDataRequisicao.IsNullable = true
                colvarDataRequisicao.IsPrimaryKey = false
                colvarDataRequisicao.IsForeignKey = false
                colvarDataRequisicao.IsReadOnly = false
                schema.Columns.Add(colvarDataRequisicao)
                
                Dim colvarNumeroCarteira As New TableSchema.TableColumn(schema)
                colvarNumeroCarteira.ColumnName = "NumeroCarteira"
                colvarNumeroCarteira.DataType = DbType.AnsiString
                ' Declares at most 50 characters for this non-Unicode string column, the same
                ' limit as CreatedBy and ModifiedBy.
                colvarNumeroCarteira.MaxLength = 50
                colvarNumeroCarteira.AutoIncrement = false
                colvarNumeroCarteira.IsNullable = true
                colvarNumeroCarteira.IsPrimaryKey = false
                colvarNumeroCarteira.IsForeignKey = false
                colvarNumeroCarteira.IsReadOnly = false
                schema.Columns.Add(colvarNumeroCarteira)
                
                Dim colvarFkTipoBilhete As New TableSchema.TableColumn(schema)
                colvarFkTipoBilhete.ColumnName = "FK_TipoBilhete"
                colvarFkTipoBilhete.DataType = DbType.Int32
                colvarFkTipoBilhete.MaxLength = 0
                colvarFkTipoBilhete.AutoIncrement = false
                colvarFkTipoBilhete.IsNullable = true
                colvarFkTipoBilhete.IsPrimaryKey = false
                colvarFkTipoBilhete.IsForeignKey = false
                colvarFkTipoBilhete.IsReadOnly = false
                schema.Columns.Add(colvarFkTipoBilhete)
                
                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = false
                colvarCreatedOn.IsNullable = true
                colvarCreatedOn.IsPrimaryKey = false
                colvarCreatedOn.IsForeignKey = false
                colvarCreatedOn.IsReadOnly = false
                schema.Columns.Add(colvarCreatedOn)
                
                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = false
                colvarCreatedBy.IsNullable = true
                colvarCreatedBy.IsPrimaryKey = false
                colvarCreatedBy.IsForeignKey = false
                colvarCreatedBy.IsReadOnly = false
                schema.Columns.Add(colvarCreatedBy)
                
                Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = false
                colvarModifiedOn.IsNullable = true
                colvarModifiedOn.IsPrimaryKey = false
                colvarModifiedOn.IsForeignKey = false
                colvarModifiedOn.IsReadOnly = false
                schema.Columns.Add(colvarModifiedOn)
                
                Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = false
                colvarModifiedBy.IsNullable = true
                colvarModifiedBy.IsPrimaryKey = false
                colvarModifiedBy.IsForeignKey = false
                colvarModifiedBy.IsReadOnly = false
                schema.Columns.Add(colvarModifiedBy)
                
                ' Stored before registering, so the Schema property returns this table from now
                ' on.
                BaseSchema = schema
                ' add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("T_BilheteTransporte",schema)
            End If
        End Sub
        
        ''' <summary>
        ''' Every call goes through Schema, so a query can be built before any record has been
        ''' constructed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
        #End Region
        
        #Region "Props"
          
        ''' <summary>
        ''' Serialized as an XML attribute. The primary key is not nullable, so it is read as a
        ''' plain Integer with no HasValue companion.
        ''' </summary>
        <XmlAttribute("Pk_BilheteTransporte")> _
        Public Property Pk_BilheteTransporte() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_BilheteTransporte)
            End Get
            Set
                SetColumnValue(Columns.Pk_BilheteTransporte, Value)
            End Set
        End Property
          
        <XmlAttribute("Fk_FichaTransporte")> _
        Public Property Fk_FichaTransporte() As Integer
            Get
                ' The column is nullable, so it is read as Integer? first.
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FichaTransporte)
                If tempValue.HasValue Then
                    Return tempValue.Value
                Else
                    ' Nothing converts to 0 for an Integer, so a null column and a stored 0 read
                    ' the same. Fk_FichaTransporteHasValue tells the two apart.
                    Return Nothing
                End If
            End Get
            Set
                ' Always stores an Integer, so this property never writes null; assign False to
                ' Fk_FichaTransporteHasValue for that.
                SetColumnValue(Columns.Fk_FichaTransporte, Value)
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore keeps this helper out of XML serialization, since it reports on the same
        ''' column as Fk_FichaTransporte.
        ''' </summary>
        <XmlIgnore()> _ 
        Public Property Fk_FichaTransporteHasValue() As Boolean
            Get
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FichaTransporte)
                If tempValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FichaTransporte)
                ' False clears the column to null whatever it held.
                If Not value Then
                    SetColumnValue(Columns.Fk_FichaTransporte, Nothing)
                ElseIf value And (Not tempValue.HasValue) then
                    SetColumnValue(Columns.Fk_FichaTransporte, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("DataRequisicao")> _
        Public Property DataRequisicao() As DateTime
            Get
                Dim tempValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataRequisicao)
                If tempValue.HasValue Then
                    Return tempValue.Value
                Else
                    ' A null date is reported as this fixed DateTime rather than as
                    ' DateTime.MinValue. Check DataRequisicaoHasValue to tell a real value from
                    ' this default.
                    Return New DateTime(1900,1,1)
                End If
            End Get
            Set
                SetColumnValue(Columns.DataRequisicao, Value)
            End Set
        End Property
        <XmlIgnore()> _ 
        Public Property DataRequisicaoHasValue() As Boolean
            Get
                Dim tempValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataRequisicao)
                If tempValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set
                Dim tempValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataRequisicao)
                If Not value Then
                    SetColumnValue(Columns.DataRequisicao, Nothing)
                ElseIf value And (Not tempValue.HasValue) then
                    ' Setting HasValue to True on a null column writes the same fixed DateTime the
                    ' getter returns, keeping the two consistent.
                    SetColumnValue(Columns.DataRequisicao, New DateTime(1900,1,1))
                End If
            End Set
        End Property
          
        <XmlAttribute("NumeroCarteira")> _
        Public Property NumeroCarteira() As String
            Get
                ' Strings are reference types, so a null column comes back as Nothing and needs no
                ' HasValue companion.
                Return GetColumnValue(Of String)(Columns.NumeroCarteira)
            End Get
            Set
                SetColumnValue(Columns.NumeroCarteira, Value)
            End Set
        End Property
          
        <XmlAttribute("Fk_TipoBilhete")> _
        Public Property Fk_TipoBilhete() As Integer
            Get
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoBilhete)
                If tempValue.HasValue Then
                    Return tempValue.Value
                Else
                    ' As with Fk_FichaTransporte, a null column reads as 0.
                    Return Nothing
                End If
            End Get
            Set
                SetColumnValue(Columns.Fk_TipoBilhete, Value)
            End Set
        End Property
        <XmlIgnore()> _ 
        Public Property Fk_TipoBilheteHasValue() As Boolean
            Get
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoBilhete)
                If tempValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoBilhete)
                If Not value Then
                    SetColumnValue(Columns.Fk_TipoBilhete, Nothing)
                ElseIf value And (Not tempValue.HasValue) then
                    ' Only a null column is changed, so an existing ticket-type value survives
                    ' setting this to True.
                    SetColumnValue(Columns.Fk_TipoBilhete, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim tempValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If tempValue.HasValue Then
                    Return tempValue.Value
                Else
                    ' Same fixed default as DataRequisicao when CreatedOn is null.
                    Return New DateTime(1900,1,1)
                End If
            End Get
            Set
                ' Assigning here always stores a non-null DateTime; clear it through
                ' CreatedOnHasValue.
                SetColumnValue(Columns.CreatedOn, Value)
            End Set
        End Property
        <XmlIgnore()> _ 
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim tempValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If tempValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set
                Dim tempValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And (Not tempValue.HasValue) then
                    ' Writes the getter's fixed default only when CreatedOn is null.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
                End If
            End Set
        End Property
          
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set
                SetColumnValue(Columns.CreatedBy, Value)
            End Set
        End Property
          
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim tempValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If tempValue.HasValue Then
                    Return tempValue.Value
                Else
                    ' Same fixed default as the other date columns.
                    Return New DateTime(1900,1,1)
                End If
            End Get
            Set
                SetColumnValue(Columns.ModifiedOn, Value)
            End Set
        End Property
        <XmlIgnore()> _ 
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Dim tempValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If tempValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set
                Dim tempValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And (Not tempValue.HasValue) then
                    ' Writes the getter's fixed default only when ModifiedOn is null.
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
                End If
            End Set
        End Property
          
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' Read and written as a plain string like CreatedBy, with Nothing standing for a
                ' null column.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set
                SetColumnValue(Columns.ModifiedBy, Value)
            End Set
        End Property
        
        #End Region
        
        
        #Region "ForeignKey Properties"
        
        #End Region
        
        
        
        #Region "ObjectDataSource support"
        
        '''<summary>
        ''' Inserts a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Insert(varFk_FichaTransporte As Integer,varDataRequisicao As DateTime,varNumeroCarteira As String,varFk_TipoBilhete As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
            ' Starts from the parameterless constructor, so defaults are applied and the record is
            ' marked new before the fields are set.
            Dim item As New BilheteTransporte()
            
            ' The primary key is not set; the column is AutoIncrement.
            item.Fk_FichaTransporte = varFk_FichaTransporte
            
            item.DataRequisicao = varDataRequisicao
            
            item.NumeroCarteira = varNumeroCarteira
            
            item.Fk_TipoBilhete = varFk_TipoBilhete
            
            item.CreatedOn = varCreatedOn
            
            item.CreatedBy = varCreatedBy
            
            item.ModifiedOn = varModifiedOn
            
            item.ModifiedBy = varModifiedBy
            
        
            ' Inside a web request the name comes from the request's user; otherwise it comes from
            ' the current thread's principal, which is how the same call works outside a web host.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        
        '''<summary>
        ''' Updates a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Update(varPk_BilheteTransporte As Integer,varFk_FichaTransporte As Integer,varDataRequisicao As DateTime,varNumeroCarteira As String,varFk_TipoBilhete As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
            ' No row is loaded: every column, including the primary key, is taken from the
            ' parameters, so the caller must supply all of them.
            Dim item As New BilheteTransporte()
            
                ' Selects which row the save updates.
                item.Pk_BilheteTransporte = varPk_BilheteTransporte
            
                ' Passed as plain Integer and DateTime values, so these parameters cannot write a
                ' null into the nullable columns.
                item.Fk_FichaTransporte = varFk_FichaTransporte
            
                item.DataRequisicao = varDataRequisicao
            
                item.NumeroCarteira = varNumeroCarteira
            
                item.Fk_TipoBilhete = varFk_TipoBilhete
            
                item.CreatedOn = varCreatedOn
            
                item.CreatedBy = varCreatedBy
            
                item.ModifiedOn = varModifiedOn
            
                item.ModifiedBy = varModifiedBy
            
            ' Clears the new flag set by the constructor, so Save treats the record as an existing
            ' row and does not insert it.
            item.IsNew = False
            
            ' Uses the same choice of user name as Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        
        #End Region
        
        
        #Region "Typed Columns"
        
        
        Public Shared ReadOnly Property Pk_BilheteTransporteColumn() As TableSchema.TableColumn
            Get
                ' Index 0 only matches PK_BilheteTransporte as long as GetTableSchema adds it
                ' first. Reordering the Add calls would shift every accessor below.
                Return Schema.Columns(0)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property Fk_FichaTransporteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property DataRequisicaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property NumeroCarteiraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property Fk_TipoBilheteColumn() As TableSchema.TableColumn
            Get
                ' The fifth column added, FK_TipoBilhete, sits at index 4.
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
                ' The last of the nine columns added, at index 8.
                Return Schema.Columns(8)
            End Get
        End Property
        
        #End Region	
        #Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names that the properties pass to GetColumnValue and
        ''' SetColumnValue. Note the case: the field Fk_FichaTransporte holds "FK_FichaTransporte".
        ''' </summary>
        Public Structure Columns
		 
		    ''' <summary>
		    ''' A Visual Basic structure must declare at least one instance field, and this one
		    ''' satisfies that rule.
		    ''' </summary>
		    Public x As Integer
		 
            ''' <summary>
            ''' Shared and not constant, so assigning one of these fields would change the column
            ''' name every property uses.
            ''' </summary>
            Public Shared Pk_BilheteTransporte As String = "PK_BilheteTransporte"
            Public Shared Fk_FichaTransporte As String = "FK_FichaTransporte"
            Public Shared DataRequisicao As String = "DataRequisicao"
            Public Shared NumeroCarteira As String = "NumeroCarteira"
            Public Shared Fk_TipoBilhete As String = "FK_TipoBilhete"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure
        #End Region
        
        
    End Class
End Namespace
