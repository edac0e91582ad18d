' Maps one row of the ME_VinculoEntidade table, in the dbo schema, to an object through SubSonic's
' ActiveRecord base class. Every constructor first builds the shared table schema, which is made
' once and registered with the named provider. It then either prepares a new record or loads an
' existing row. Column properties read and write values through the base class by the names held
' in the Columns structure. Date columns are exposed as a DateTime plus a companion HasValue flag
' that stands for null. The shared Insert and Update methods build a record from their arguments
' and save it under the current user's name.
Option Strict On
Option Explicit On


Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the ME_VinculoEntidade table.
    ''' </summary>
    <Serializable()> _
    Public Class Me_VinculoEntidade
        Inherits ActiveRecord(Of Me_VinculoEntidade)
#Region "Constructors"
        ''' <summary>
        ''' Creates a new, unsaved record. The schema must exist before SetDefaults runs, and
        ''' MarkNew makes a later Save insert a row rather than update one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Creates a new record without calling InitSetDefaults. When useDatabaseDefaults is True,
        ''' ForceDefaults applies the database defaults instead; when it is False, neither set of
        ''' defaults is applied.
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
        ''' Builds the schema and applies defaults, then loads through the base class the row whose
        ''' primary key is keyID.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Works like the key constructor, but loads by matching columnName, a table column name
        ''' such as those in Columns, against columnValue.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Runs at the start of every constructor and from Schema. Repeated calls do no extra work,
        ''' because GetTableSchema skips everything once the schema is initialized.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Builds the schema lazily on first access, so the shared column accessors and CreateQuery
        ''' work even before any instance has been constructed.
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
            ' This guard keeps the schema built and registered only once for the type. Without it,
            ' each constructor would rebuild the column collection and register it with the
            ' provider again.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tblSchema As TableSchema.Table = New TableSchema.Table("ME_VinculoEntidade", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                ' The table is bound to the SubSonicProviderGalmelioPessoal provider, and the same
                ' provider name is used below to register the schema, so the two names must stay
                ' in step.
                tblSchema.Columns = New TableSchema.TableColumnCollection()
                tblSchema.SchemaName = "dbo"
                'columns
                Dim colvarPkVinculoEntidade As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Columns are added in table order, and the typed column accessors below read them
                ' by position. PK_VinculoEntidade must therefore stay at index 0, and adding or
                ' reordering columns shifts indexes 1 through 8.
                colvarPkVinculoEntidade.ColumnName = "PK_VinculoEntidade"
                colvarPkVinculoEntidade.DataType = DbType.Int32
                colvarPkVinculoEntidade.MaxLength = 0
                ' AutoIncrement marks the key as generated by the database, which is why Insert
                ' never assigns Pk_VinculoEntidade.
                colvarPkVinculoEntidade.AutoIncrement = True
                colvarPkVinculoEntidade.IsNullable = False
                colvarPkVinculoEntidade.IsPrimaryKey = True
                colvarPkVinculoEntidade.IsForeignKey = False
                colvarPkVinculoEntidade.IsReadOnly = False
                tblSchema.Columns.Add(colvarPkVinculoEntidade)
                
                Dim colvarCodEntVinculo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCodEntVinculo.ColumnName = "CodEntVinculo"
                colvarCodEntVinculo.DataType = DbType.AnsiString
                ' String columns are AnsiString with their maximum lengths set here: 50 for
                ' CodEntVinculo, 255 for Entidade and 250 for each user-name column. Numeric and
                ' date columns carry MaxLength 0.
                colvarCodEntVinculo.MaxLength = 50
                colvarCodEntVinculo.AutoIncrement = False
                colvarCodEntVinculo.IsNullable = True
                colvarCodEntVinculo.IsPrimaryKey = False
                colvarCodEntVinculo.IsForeignKey = False
                colvarCodEntVinculo.IsReadOnly = False
                tblSchema.Columns.Add(colvarCodEntVinculo)
                
                Dim colvarEntidade As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarEntidade.ColumnName = "Entidade"
                colvarEntidade.DataType = DbType.AnsiString
                colvarEntidade.MaxLength = 255
                colvarEntidade.AutoIncrement = False
                colvarEntidade.IsNullable = True
                colvarEntidade.IsPrimaryKey = False
                colvarEntidade.IsForeignKey = False
                colvarEntidade.IsReadOnly = False
                tblSchema.Columns.Add(colvarEntidade)
                
                ' All three date columns are nullable in the schema. The DateTime properties below
                ' hide null behind a placeholder date, and the HasValue flags expose it.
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
                
                ' Schema tests BaseSchema for Nothing, so setting it here ends the lazy build
                ' path. The provider registration that follows uses the same table name given to
                ' the TableSchema.Table.
                BaseSchema = tblSchema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("ME_VinculoEntidade", tblSchema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a query over this table. Reading Schema builds the schema first if no instance
        ''' has been created yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
        
#End Region
    
#Region "Props"
        
        <XmlAttribute("Pk_VinculoEntidade")> _
        Public Property Pk_VinculoEntidade() As Integer
            Get
                ' Values are read and written through the base class by the name strings in
                ' Columns, so those strings must match the ColumnName values set in
                ' GetTableSchema.
                Return GetColumnValue(Of Integer)(Columns.Pk_VinculoEntidade)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_VinculoEntidade, value)
            End Set
        End Property
        
        <XmlAttribute("CodEntVinculo")> _
        Public Property CodEntVinculo() As String
            Get
                Return GetColumnValue(Of String)(Columns.CodEntVinculo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CodEntVinculo, value)
            End Set
        End Property
        
        <XmlAttribute("Entidade")> _
        Public Property Entidade() As String
            Get
                Return GetColumnValue(Of String)(Columns.Entidade)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Entidade, value)
            End Set
        End Property
        
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' Reads the column as a nullable DateTime and returns the placeholder date when it
                ' is null. Callers therefore cannot tell a stored placeholder date from null and
                ' should check CreatedOnHasValue.
                Dim returnValue = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not returnValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return returnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Setting any DateTime, even the placeholder date, stores a real value, so
                ' CreatedOnHasValue is True afterwards.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Companion flag for the nullable CreatedOn column. XmlIgnore keeps it out of XML
        ''' serialization, while CreatedOn itself is written as an attribute.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get 
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The setter has three cases. False writes null whatever the current value is.
                ' True on a null column writes the same placeholder the getter returns for null.
                ' True on a column that already holds a date leaves that date unchanged. So
                ' setting False and then True replaces a real date with the placeholder.
                Dim wasNullable = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not wasNullable.HasValue Then
                    'when re-setting a hasValue field, we set a default value.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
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
        
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' Uses the same null handling as CreatedOn: null reads as the placeholder, so use
                ' ModifiedOnHasValue to tell null apart.
                Dim returnValue = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not returnValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return returnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get 
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Follows the same three cases as CreatedOnHasValue, applied to ModifiedOn.
                Dim wasNullable = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not wasNullable.HasValue Then
                    'when re-setting a hasValue field, we set a default value.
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
                ' Uses the same null handling as CreatedOn: null reads as the placeholder, so use
                ' DeletedOnHasValue to tell null apart.
                Dim returnValue = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not returnValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return returnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get 
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Follows the same three cases as CreatedOnHasValue, applied to DeletedOn.
                Dim wasNullable = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not wasNullable.HasValue Then
                    'when re-setting a hasValue field, we set a default value.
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
    

#Region "Inserts and Updates"
        ''' <summary>
        ''' Creates and saves a new row in one call, leaving Pk_VinculoEntidade to the database.
        ''' Because the date parameters are non-nullable DateTime, each date column is written with
        ''' a value and never left null.
        ''' </summary>
        Public Shared Sub Insert(ByVal varCodEntVinculo As String,ByVal varEntidade As String,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varDeletedOn As DateTime,ByVal varDeletedBy As String)
            ' The parameterless constructor applies defaults and marks the record new, so Save
            ' inserts it.
            Dim item As New Me_VinculoEntidade()
            
            item.CodEntVinculo = varCodEntVinculo
            
            item.Entidade = varEntidade
            
            item.CreatedOn = varCreatedOn
            
            item.CreatedBy = varCreatedBy
            
            item.ModifiedOn = varModifiedOn
            
            item.ModifiedBy = varModifiedBy
            
            item.DeletedOn = varDeletedOn
            
            item.DeletedBy = varDeletedBy
            
        ' The save is attributed to the web request's user when running under ASP.NET, and
        ' otherwise to the identity name of the thread's current principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
        End Sub
        
        ''' <summary>
        ''' Overwrites an existing row without reading it first. Every column is replaced by the
        ''' arguments, so callers must pass the current values of any fields they do not mean to
        ''' change.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_VinculoEntidade As Integer,ByVal varCodEntVinculo As String,ByVal varEntidade As String,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varDeletedOn As DateTime,ByVal varDeletedBy As String)
            Dim item As New Me_VinculoEntidade()
            
                item.Pk_VinculoEntidade = varPk_VinculoEntidade
                
                item.CodEntVinculo = varCodEntVinculo
                
                item.Entidade = varEntidade
                
                item.CreatedOn = varCreatedOn
                
                item.CreatedBy = varCreatedBy
                
                item.ModifiedOn = varModifiedOn
                
                item.ModifiedBy = varModifiedBy
                
                item.DeletedOn = varDeletedOn
                
                item.DeletedBy = varDeletedBy
                
                ' Clearing IsNew makes Save write an update for the row with this primary key
                ' instead of inserting. Without it, the record would be saved as a new row.
                item.IsNew = False
                
            ' Follows the same user attribution rule as Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        
#End Region
        
#Region "Typed Columns"
        
        ''' <summary>
        ''' These typed accessors return schema columns by position, matching the order in which
        ''' GetTableSchema adds them. They go through Schema, so the first use builds it.
        ''' </summary>
        Public Shared ReadOnly Property Pk_VinculoEntidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property CodEntVinculoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property EntidadeColumn() As TableSchema.TableColumn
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
        
        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
#End Region
    
#Region "Columns Struct"
        ''' <summary>
        ''' Holds the table's column names as shared strings, so property code and callers use one
        ''' spelling. Each string must equal the ColumnName set in GetTableSchema; for example,
        ''' Pk_VinculoEntidade holds the name PK_VinculoEntidade with upper-case PK.
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            Public Shared Pk_VinculoEntidade As String = "PK_VinculoEntidade"
            Public Shared CodEntVinculo As String = "CodEntVinculo"
            Public Shared Entidade As String = "Entidade"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
            
        End Structure
#End Region
    End Class
End Namespace
