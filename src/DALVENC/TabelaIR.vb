Imports SubSonic
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Xml.Serialization
Namespace LorroTix.DALVENC
''' <summary>
''' Record class for the TabelaIRS table.
''' </summary>
<Serializable()> _
Public Class TabelaIR
        Inherits ActiveRecord(Of TabelaIR)
#Region ".ctors and Default Settings"
        
        ''' <summary>
        ''' Constructor for a new row. It applies the column defaults, then marks the record new so
        ''' Save inserts it.
        ''' </summary>
        Public Sub New()
            ' Each constructor begins with this call, so BaseSchema is built before any default is
            ' applied, any row is loaded or any property reads a column by its name. Moving it
            ' later would leave InitSetDefaults, LoadByKey and LoadByParam working against a
            ' schema that may not exist yet on the first construction.
            SetSQLProps()
            ' SetDefaults is reached through InitSetDefaults here and in the key and column
            ' constructors, so a change made in that one method reaches all three of them at once.
            InitSetDefaults()
            ' Insert relies on this constructor producing a new record. Update builds the same
            ' record and then sets IsNew to False, which turns its Save into an update of an
            ' existing row.
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is False, no defaults are applied at all, not even SetDefaults.
        ''' When it is True, ForceDefaults applies them. In both cases the record is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' The schema step runs whatever the flag is, so a record built with False still has
            ' its columns registered and can be filled through the properties before it is saved.
            SetSQLProps()
            ' With False, any column still holding no value reads through its getter's fallback: 0
            ' for AnoCivil and every Double, False for ParcelaAbaterComFormula, 1900-01-01 for the
            ' three dates and Nothing for the five strings. With True, the starting values are
            ' whatever ForceDefaults supplies.
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Only the constructors without useDatabaseDefaults apply defaults through this method.
        ''' </summary>
        Private Sub InitSetDefaults()
            ' This forwards to the inherited SetDefaults and adds nothing of its own. Which
            ' default a column gets is therefore decided by that base method, not by code in this
            ' class.
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row with this key. Unlike the constructors above, it does not call MarkNew, so
        ''' whether the record counts as new is left to LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
			' The key lookup needs the schema because ID is the only column that GetTableSchema
			' marks as primary key, so keyID is matched against ID.
			SetSQLProps()
			' Defaults come before the load, so any column the load fills is written over its
			' default rather than the other way round.
			InitSetDefaults()
			' keyID is typed Object and passed on unchanged, while the ID column it is matched
			' against is declared Int32.
			LoadByKey(keyID) 
		End Sub
		 
		''' <summary>
		''' Loads by any single column. columnName is expected to be one of the names in Columns.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			' The schema has to exist first, because LoadByParam receives only a column name
			' string, and that name has to match a ColumnName registered by GetTableSchema.
			SetSQLProps()
			InitSetDefaults()
	        ' Unlike ID, columns such as AnoCivil or Tipo are not keys, so several rows can match
	        ' columnValue. Which of them ends up in this record is decided by LoadByParam, not by
	        ' anything in this class.
	        LoadByParam(columnName,columnValue)
		End Sub
		
#End Region
	
		
		
#Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' Reading Schema builds the schema on first use. This lets the shared column accessors and
	    ''' CreateQuery work before any instance exists.
	    ''' </summary>
	    Public Shared ReadOnly Property Schema() As TableSchema.Table
	        Get
                ' BaseSchema is the shared field that GetTableSchema fills at its very end. While
                ' it is Nothing the build has not completed, so it runs here.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If

                ' Every later read returns this same table object. Each index accessor, such as
                ' IdColumn, reads its column from it.
                Return BaseSchema
	        End Get
        End Property
        
        
   ''' <summary>
   ''' Every constructor calls this. After the first call it returns without doing anything, because
   ''' of the guard in GetTableSchema.
   ''' </summary>
   Protected Shared Sub SetSQLProps() 
	
	' The constructors and the Schema property call this Protected wrapper. The build itself and
	' its first-use guard both live in the private GetTableSchema.
	GetTableSchema()
	
	End Sub
	
	
    ''' <summary>
    ''' Builds one TableSchema.Table for "TabelaIRS" under dbo, with one TableColumn per database
    ''' column in a fixed order. It then stores the table in BaseSchema and registers it with the
    ''' "SubSonicProviderVencimentosP" provider.
    ''' </summary>
    Private Shared Sub GetTableSchema() 
	
	' This guard stops every constructor, and every read of Schema, from rebuilding the table and
	' adding it to the provider again.
	If Not IsSchemaInitialized
    
        'Schema declaration
        Dim tbl As New TableSchema.Table("TabelaIRS", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
         
        ' The collection starts empty. Each TableColumn below is built with tbl as its owner, but
        ' it only joins the table at its own tbl.Columns.Add call, and the position of that call
        ' decides its index.
        tbl.Columns = New TableSchema.TableColumnCollection
        ' SchemaName places TabelaIRS under the dbo owner. The same table name is passed again
        ' when the schema is registered with the provider at the end.
        tbl.SchemaName = "dbo"
        'columns
        
        Dim colvarId As New TableSchema.TableColumn(tbl)
        colvarId.ColumnName = "ID"
        ' Int32 matches the Integer type of the Id property and of varId in Update.
        colvarId.DataType = DbType.Int32
        ' MaxLength is 0 for numeric, date and boolean columns, where a length does not apply.
        colvarId.MaxLength = 0
        ' The database assigns ID when a row is inserted, which is why Insert leaves it unset.
        colvarId.AutoIncrement = true
        colvarId.IsNullable = false
        ' ID is the one column flagged as primary key. That is why the key constructor and Update
        ' both identify a row by it.
        colvarId.IsPrimaryKey = true
        ' No column in this table is flagged as a foreign key, so the schema records no link to
        ' any other table.
        colvarId.IsForeignKey = false
        ' IsReadOnly is False for every column, ID included. The Id property also has a setter,
        ' and Update uses it to choose the target row.
        colvarId.IsReadOnly = false
        
        tbl.Columns.Add(colvarId)
        
        ' AnoCivil is Int32 like ID but nullable, so its getter and AnoCivilHasValue both read it
        ' as Integer? rather than as Integer.
        Dim colvarAnoCivil As New TableSchema.TableColumn(tbl)
        colvarAnoCivil.ColumnName = "AnoCivil"
        colvarAnoCivil.DataType = DbType.Int32
        colvarAnoCivil.MaxLength = 0
        colvarAnoCivil.AutoIncrement = false
        ' Every column except ID is nullable. This is why the non-string properties each come with
        ' a HasValue companion.
        colvarAnoCivil.IsNullable = true
        colvarAnoCivil.IsPrimaryKey = false
        colvarAnoCivil.IsForeignKey = false
        colvarAnoCivil.IsReadOnly = false
        
        tbl.Columns.Add(colvarAnoCivil)
                
        Dim colvarTipo As New TableSchema.TableColumn(tbl)
        colvarTipo.ColumnName = "Tipo"
        ' AnsiString is a non-Unicode string column. The limits are 50 for Tipo, 255 for Descricao
        ' and 100 for each audit user name.
        colvarTipo.DataType = DbType.AnsiString
        ' The Tipo setter passes its string through unchanged, so this 50-character limit is not
        ' applied on the way into the record.
        colvarTipo.MaxLength = 50
        colvarTipo.AutoIncrement = false
        colvarTipo.IsNullable = true
        colvarTipo.IsPrimaryKey = false
        colvarTipo.IsForeignKey = false
        colvarTipo.IsReadOnly = false
        
        tbl.Columns.Add(colvarTipo)
                
        Dim colvarDescricao As New TableSchema.TableColumn(tbl)
        colvarDescricao.ColumnName = "Descricao"
        colvarDescricao.DataType = DbType.AnsiString
        ' At 255, Descricao is the longest text column. The Descricao property, like Tipo, stores
        ' strings unchanged and has no HasValue pair.
        colvarDescricao.MaxLength = 255
        colvarDescricao.AutoIncrement = false
        colvarDescricao.IsNullable = true
        colvarDescricao.IsPrimaryKey = false
        colvarDescricao.IsForeignKey = false
        colvarDescricao.IsReadOnly = false
        
        tbl.Columns.Add(colvarDescricao)
                
        ' LimiteInferior and LimiteSuperior are separate nullable Double columns. A row can hold
        ' either bound, both or neither, and nothing in the schema ties one to the other.
        Dim colvarLimiteInferior As New TableSchema.TableColumn(tbl)
        colvarLimiteInferior.ColumnName = "LimiteInferior"
        colvarLimiteInferior.DataType = DbType.Double
        colvarLimiteInferior.MaxLength = 0
        colvarLimiteInferior.AutoIncrement = false
        colvarLimiteInferior.IsNullable = true
        colvarLimiteInferior.IsPrimaryKey = false
        colvarLimiteInferior.IsForeignKey = false
        colvarLimiteInferior.IsReadOnly = false
        
        tbl.Columns.Add(colvarLimiteInferior)
                
        Dim colvarLimiteSuperior As New TableSchema.TableColumn(tbl)
        colvarLimiteSuperior.ColumnName = "LimiteSuperior"
        colvarLimiteSuperior.DataType = DbType.Double
        colvarLimiteSuperior.MaxLength = 0
        colvarLimiteSuperior.AutoIncrement = false
        colvarLimiteSuperior.IsNullable = true
        colvarLimiteSuperior.IsPrimaryKey = false
        colvarLimiteSuperior.IsForeignKey = false
        colvarLimiteSuperior.IsReadOnly = false
        
        tbl.Columns.Add(colvarLimiteSuperior)
                
        ' Dep0 through Dep4 and Dep5Mais are six Double columns declared alike. They differ only
        ' in name and in their indexes, which run from 6 to 11.
        Dim colvarDep0 As New TableSchema.TableColumn(tbl)
        colvarDep0.ColumnName = "Dep0"
        colvarDep0.DataType = DbType.Double
        colvarDep0.MaxLength = 0
        colvarDep0.AutoIncrement = false
        colvarDep0.IsNullable = true
        colvarDep0.IsPrimaryKey = false
        colvarDep0.IsForeignKey = false
        colvarDep0.IsReadOnly = false
        
        tbl.Columns.Add(colvarDep0)
                
        Dim colvarDep1 As New TableSchema.TableColumn(tbl)
        colvarDep1.ColumnName = "Dep1"
        colvarDep1.DataType = DbType.Double
        colvarDep1.MaxLength = 0
        colvarDep1.AutoIncrement = false
        colvarDep1.IsNullable = true
        colvarDep1.IsPrimaryKey = false
        colvarDep1.IsForeignKey = false
        colvarDep1.IsReadOnly = false
        
        tbl.Columns.Add(colvarDep1)
                
        Dim colvarDep2 As New TableSchema.TableColumn(tbl)
        colvarDep2.ColumnName = "Dep2"
        colvarDep2.DataType = DbType.Double
        colvarDep2.MaxLength = 0
        colvarDep2.AutoIncrement = false
        colvarDep2.IsNullable = true
        colvarDep2.IsPrimaryKey = false
        colvarDep2.IsForeignKey = false
        colvarDep2.IsReadOnly = false
        
        tbl.Columns.Add(colvarDep2)
                
        Dim colvarDep3 As New TableSchema.TableColumn(tbl)
        colvarDep3.ColumnName = "Dep3"
        colvarDep3.DataType = DbType.Double
        colvarDep3.MaxLength = 0
        colvarDep3.AutoIncrement = false
        colvarDep3.IsNullable = true
        colvarDep3.IsPrimaryKey = false
        colvarDep3.IsForeignKey = false
        colvarDep3.IsReadOnly = false
        
        tbl.Columns.Add(colvarDep3)
                
        Dim colvarDep4 As New TableSchema.TableColumn(tbl)
        colvarDep4.ColumnName = "Dep4"
        colvarDep4.DataType = DbType.Double
        colvarDep4.MaxLength = 0
        colvarDep4.AutoIncrement = false
        colvarDep4.IsNullable = true
        colvarDep4.IsPrimaryKey = false
        colvarDep4.IsForeignKey = false
        colvarDep4.IsReadOnly = false
        
        tbl.Columns.Add(colvarDep4)
                
        ' Dep5Mais closes the Dep group at index 11. The CreatedOn column that follows opens the
        ' audit columns.
        Dim colvarDep5Mais As New TableSchema.TableColumn(tbl)
        colvarDep5Mais.ColumnName = "Dep5Mais"
        colvarDep5Mais.DataType = DbType.Double
        colvarDep5Mais.MaxLength = 0
        colvarDep5Mais.AutoIncrement = false
        colvarDep5Mais.IsNullable = true
        colvarDep5Mais.IsPrimaryKey = false
        colvarDep5Mais.IsForeignKey = false
        colvarDep5Mais.IsReadOnly = false
        
        tbl.Columns.Add(colvarDep5Mais)
                
        ' CreatedOn, ModifiedOn and DeletedOn are the only DateTime columns. Each one is followed
        ' by its By column, so the six audit columns take indexes 12 to 17.
        Dim colvarCreatedOn As New TableSchema.TableColumn(tbl)
        colvarCreatedOn.ColumnName = "CreatedOn"
        colvarCreatedOn.DataType = DbType.DateTime
        colvarCreatedOn.MaxLength = 0
        colvarCreatedOn.AutoIncrement = false
        colvarCreatedOn.IsNullable = true
        colvarCreatedOn.IsPrimaryKey = false
        colvarCreatedOn.IsForeignKey = false
        colvarCreatedOn.IsReadOnly = false
        
        tbl.Columns.Add(colvarCreatedOn)
                
        ' CreatedBy, ModifiedBy and DeletedBy share the same settings apart from their names:
        ' AnsiString, nullable, and not a key.
        Dim colvarCreatedBy As New TableSchema.TableColumn(tbl)
        colvarCreatedBy.ColumnName = "CreatedBy"
        colvarCreatedBy.DataType = DbType.AnsiString
        colvarCreatedBy.MaxLength = 100
        colvarCreatedBy.AutoIncrement = false
        colvarCreatedBy.IsNullable = true
        colvarCreatedBy.IsPrimaryKey = false
        colvarCreatedBy.IsForeignKey = false
        colvarCreatedBy.IsReadOnly = false
        
        tbl.Columns.Add(colvarCreatedBy)
                
        Dim colvarModifiedOn As New TableSchema.TableColumn(tbl)
        colvarModifiedOn.ColumnName = "ModifiedOn"
        colvarModifiedOn.DataType = DbType.DateTime
        colvarModifiedOn.MaxLength = 0
        colvarModifiedOn.AutoIncrement = false
        colvarModifiedOn.IsNullable = true
        colvarModifiedOn.IsPrimaryKey = false
        colvarModifiedOn.IsForeignKey = false
        colvarModifiedOn.IsReadOnly = false
        
        tbl.Columns.Add(colvarModifiedOn)
                
        Dim colvarModifiedBy As New TableSchema.TableColumn(tbl)
        colvarModifiedBy.ColumnName = "ModifiedBy"
        colvarModifiedBy.DataType = DbType.AnsiString
        colvarModifiedBy.MaxLength = 100
        colvarModifiedBy.AutoIncrement = false
        colvarModifiedBy.IsNullable = true
        colvarModifiedBy.IsPrimaryKey = false
        colvarModifiedBy.IsForeignKey = false
        colvarModifiedBy.IsReadOnly = false
        
        tbl.Columns.Add(colvarModifiedBy)
                
        Dim colvarDeletedOn As New TableSchema.TableColumn(tbl)
        colvarDeletedOn.ColumnName = "DeletedOn"
        colvarDeletedOn.DataType = DbType.DateTime
        colvarDeletedOn.MaxLength = 0
        colvarDeletedOn.AutoIncrement = false
        colvarDeletedOn.IsNullable = true
        colvarDeletedOn.IsPrimaryKey = false
        colvarDeletedOn.IsForeignKey = false
        colvarDeletedOn.IsReadOnly = false
        
        tbl.Columns.Add(colvarDeletedOn)
                
        Dim colvarDeletedBy As New TableSchema.TableColumn(tbl)
        colvarDeletedBy.ColumnName = "DeletedBy"
        colvarDeletedBy.DataType = DbType.AnsiString
        colvarDeletedBy.MaxLength = 100
        colvarDeletedBy.AutoIncrement = false
        colvarDeletedBy.IsNullable = true
        colvarDeletedBy.IsPrimaryKey = false
        colvarDeletedBy.IsForeignKey = false
        colvarDeletedBy.IsReadOnly = false
        
        tbl.Columns.Add(colvarDeletedBy)
                
        ' TxMarginalMaxima opens the last group of eight columns, at indexes 18 to 25. All of them
        ' are Double except ParcelaAbaterComFormula at index 20.
        Dim colvarTxMarginalMaxima As New TableSchema.TableColumn(tbl)
        colvarTxMarginalMaxima.ColumnName = "TxMarginalMaxima"
        colvarTxMarginalMaxima.DataType = DbType.Double
        colvarTxMarginalMaxima.MaxLength = 0
        colvarTxMarginalMaxima.AutoIncrement = false
        colvarTxMarginalMaxima.IsNullable = true
        colvarTxMarginalMaxima.IsPrimaryKey = false
        colvarTxMarginalMaxima.IsForeignKey = false
        colvarTxMarginalMaxima.IsReadOnly = false
        
        tbl.Columns.Add(colvarTxMarginalMaxima)
                
        Dim colvarParcelaAbater As New TableSchema.TableColumn(tbl)
        colvarParcelaAbater.ColumnName = "ParcelaAbater"
        colvarParcelaAbater.DataType = DbType.Double
        colvarParcelaAbater.MaxLength = 0
        colvarParcelaAbater.AutoIncrement = false
        colvarParcelaAbater.IsNullable = true
        colvarParcelaAbater.IsPrimaryKey = false
        colvarParcelaAbater.IsForeignKey = false
        colvarParcelaAbater.IsReadOnly = false
        
        tbl.Columns.Add(colvarParcelaAbater)
                
        Dim colvarParcelaAbaterComFormula As New TableSchema.TableColumn(tbl)
        colvarParcelaAbaterComFormula.ColumnName = "ParcelaAbaterComFormula"
        ' ParcelaAbaterComFormula is the table's only Boolean column. Its getter and its HasValue
        ' setter both use False where the numeric columns use 0.
        colvarParcelaAbaterComFormula.DataType = DbType.Boolean
        colvarParcelaAbaterComFormula.MaxLength = 0
        colvarParcelaAbaterComFormula.AutoIncrement = false
        colvarParcelaAbaterComFormula.IsNullable = true
        colvarParcelaAbaterComFormula.IsPrimaryKey = false
        colvarParcelaAbaterComFormula.IsForeignKey = false
        colvarParcelaAbaterComFormula.IsReadOnly = false
        
        tbl.Columns.Add(colvarParcelaAbaterComFormula)
                
        ' ParcelaAbaterX1, X2 and X3 are three Double columns declared alike at indexes 21 to 23.
        ' Each can be null independently of the other two.
        Dim colvarParcelaAbaterX1 As New TableSchema.TableColumn(tbl)
        colvarParcelaAbaterX1.ColumnName = "ParcelaAbaterX1"
        colvarParcelaAbaterX1.DataType = DbType.Double
        colvarParcelaAbaterX1.MaxLength = 0
        colvarParcelaAbaterX1.AutoIncrement = false
        colvarParcelaAbaterX1.IsNullable = true
        colvarParcelaAbaterX1.IsPrimaryKey = false
        colvarParcelaAbaterX1.IsForeignKey = false
        colvarParcelaAbaterX1.IsReadOnly = false
        
        tbl.Columns.Add(colvarParcelaAbaterX1)
                
        Dim colvarParcelaAbaterX2 As New TableSchema.TableColumn(tbl)
        colvarParcelaAbaterX2.ColumnName = "ParcelaAbaterX2"
        colvarParcelaAbaterX2.DataType = DbType.Double
        colvarParcelaAbaterX2.MaxLength = 0
        colvarParcelaAbaterX2.AutoIncrement = false
        colvarParcelaAbaterX2.IsNullable = true
        colvarParcelaAbaterX2.IsPrimaryKey = false
        colvarParcelaAbaterX2.IsForeignKey = false
        colvarParcelaAbaterX2.IsReadOnly = false
        
        tbl.Columns.Add(colvarParcelaAbaterX2)
                
        Dim colvarParcelaAbaterX3 As New TableSchema.TableColumn(tbl)
        colvarParcelaAbaterX3.ColumnName = "ParcelaAbaterX3"
        colvarParcelaAbaterX3.DataType = DbType.Double
        colvarParcelaAbaterX3.MaxLength = 0
        colvarParcelaAbaterX3.AutoIncrement = false
        colvarParcelaAbaterX3.IsNullable = true
        colvarParcelaAbaterX3.IsPrimaryKey = false
        colvarParcelaAbaterX3.IsForeignKey = false
        colvarParcelaAbaterX3.IsReadOnly = false
        
        tbl.Columns.Add(colvarParcelaAbaterX3)
                
        Dim colvarParcelaAdicionalAbaterDep As New TableSchema.TableColumn(tbl)
        colvarParcelaAdicionalAbaterDep.ColumnName = "ParcelaAdicionalAbaterDep"
        colvarParcelaAdicionalAbaterDep.DataType = DbType.Double
        colvarParcelaAdicionalAbaterDep.MaxLength = 0
        colvarParcelaAdicionalAbaterDep.AutoIncrement = false
        colvarParcelaAdicionalAbaterDep.IsNullable = true
        colvarParcelaAdicionalAbaterDep.IsPrimaryKey = false
        colvarParcelaAdicionalAbaterDep.IsForeignKey = false
        colvarParcelaAdicionalAbaterDep.IsReadOnly = false
        
        tbl.Columns.Add(colvarParcelaAdicionalAbaterDep)
                
        ' A column appended after this one keeps indexes 0 to 25 as they are. It would still need
        ' an accessor at index 26, a name in the Columns structure and its own property.
        Dim colvarTaxaEfetivaMensal As New TableSchema.TableColumn(tbl)
        colvarTaxaEfetivaMensal.ColumnName = "TaxaEfetivaMensal"
        colvarTaxaEfetivaMensal.DataType = DbType.Double
        colvarTaxaEfetivaMensal.MaxLength = 0
        colvarTaxaEfetivaMensal.AutoIncrement = false
        colvarTaxaEfetivaMensal.IsNullable = true
        colvarTaxaEfetivaMensal.IsPrimaryKey = false
        colvarTaxaEfetivaMensal.IsForeignKey = false
        colvarTaxaEfetivaMensal.IsReadOnly = false
        
        tbl.Columns.Add(colvarTaxaEfetivaMensal)
                
        ' Once BaseSchema is set, the Schema property stops calling SetSQLProps. The schema is
        ' also registered under "TabelaIRS", so queries by that table name can resolve it.
        BaseSchema = tbl
        'add this schema to the provider
        '(so we can query it by strong type
        DataService.Providers("SubSonicProviderVencimentosP").AddSchema("TabelaIRS",tbl)
    End If
    End Sub
    
    ''' <summary>
    ''' The query is built from Schema, so the table is registered with the provider before the
    ''' first query runs.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' A new Query object is made on each call. Only the schema underneath it is shared between
        ' queries.
        Return New Query(Schema)
    End Function
    
#End Region
    
    
#Region "Props"
  
    ''' <summary>
    ''' XmlAttribute writes each column property as an attribute named after its column, so a record
    ''' becomes one element with up to 26 attributes. The key is written as "Id", not "ID".
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id As Integer
        Get
            ' Read as a plain Integer with no null handling, because this is the primary key,
            ' declared not nullable.
            Return GetColumnValue(Of Integer)(Columns.Id) 
        End Get
	    
		Set(ByVal value As Integer)
			' The setter only stores the number and reads no row. That is why Update has to pass
			' every other column itself.
			SetColumnValue(Columns.Id, value)
		End Set
    End Property

 
    ''' <summary>
    ''' AnoCivil is the only nullable Integer property. It unwraps Integer?, where the Double
    ''' properties unwrap Double?.
    ''' </summary>
    <XmlAttribute("AnoCivil")> _
    Public Property AnoCivil As Integer
        Get
            ' A null AnoCivil reads as 0, the same as a stored 0. Use AnoCivilHasValue to tell the
            ' two apart.
            Return If(GetColumnValue(Of Integer?)(Columns.AnoCivil), 0)
        End Get
	    
		Set(ByVal value As Integer)
			' Any Integer, 0 included, makes the column non-null, so AnoCivilHasValue reads True
			' once this setter has run.
			SetColumnValue(Columns.AnoCivil, value) 
		End Set
    End Property
    ''' <summary>
    ''' Excluded from XML, so only the value attribute is written out. Without this check, a null
    ''' and a stored 0 look identical in the XML.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoCivilHasValue As Boolean
        Get
            ' This reads the same column as the AnoCivil getter but keeps the Integer? form, so a
            ' null is seen as Nothing rather than as 0.
            Return Not GetColumnValue(Of Integer?)(Columns.AnoCivil) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            ' Setting False stores null. Setting True stores 0 only when the column is currently
            ' null, and leaves an existing value untouched. Inside the Else branch ignoredValue is
            ' already True, so the test comes down to v having no value. The other HasValue
            ' setters follow the same rule, each with its own default.
            Dim v As Nullable(Of Integer) = GetColumnValue(Of Integer?)(Columns.AnoCivil)
            ' For example, with AnoCivil holding 5, setting AnoCivilHasValue to True changes
            ' nothing. Setting it to False stores null, and AnoCivil then reads 0.
            If Not ignoredValue Then
                SetColumnValue(Columns.AnoCivil, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    ' This Integer 0 is the same value the getter returns for null. AnoCivil
                    ' therefore still reads 0, and only AnoCivilHasValue changes, from False to
                    ' True.
                    SetColumnValue(Columns.AnoCivil, CType(0, Integer))
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("Tipo")> _
    Public Property Tipo As String
        Get
            ' String columns have no HasValue companion. A null comes back as Nothing, not as an
            ' empty string.
            Return GetColumnValue(Of String)(Columns.Tipo) 
        End Get
	    
		Set(ByVal value As String)
			' There is no TipoHasValue, so assigning Nothing here is how this column is cleared to
			' null.
			SetColumnValue(Columns.Tipo, value) 
		End Set
    End Property

 
    <XmlAttribute("Descricao")> _
    Public Property Descricao As String
        Get
            Return GetColumnValue(Of String)(Columns.Descricao) 
        End Get
	    
		Set(ByVal value As String)
			' Descricao, CreatedBy, ModifiedBy and DeletedBy follow the same route as Tipo: the
			' string goes to the column as given, and Nothing clears it.
			SetColumnValue(Columns.Descricao, value) 
		End Set
    End Property

 
    <XmlAttribute("LimiteInferior")> _
    Public Property LimiteInferior As Double
        Get
            ' A null reads as 0 here and in every Double column below. A bracket with no
            ' LimiteInferior therefore looks like one that starts at 0, unless
            ' LimiteInferiorHasValue is checked.
            Return If(GetColumnValue(Of Double?)(Columns.LimiteInferior), 0)
        End Get
	    
		Set(ByVal value As Double)
			' Any Double is stored as given, zero or negative included. Nothing here compares it
			' with LimiteSuperior, so a lower bound above the upper bound is accepted.
			SetColumnValue(Columns.LimiteInferior, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property LimiteInferiorHasValue As Boolean
        Get
            ' Reads True as soon as any number is stored, even 0, so assigning LimiteInferior = 0
            ' makes this property read True.
            Return Not GetColumnValue(Of Double?)(Columns.LimiteInferior) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.LimiteInferior)
            If Not ignoredValue Then
                SetColumnValue(Columns.LimiteInferior, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    ' Setting LimiteInferiorHasValue to True on a null bound stores 0, the value
                    ' the getter was already returning. A bracket with no lower limit thereby
                    ' turns into one stored as starting at 0.
                    SetColumnValue(Columns.LimiteInferior, 0)
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("LimiteSuperior")> _
    Public Property LimiteSuperior As Double
        Get
            ' A missing upper limit also reads as 0, not as unbounded. Check
            ' LimiteSuperiorHasValue before treating 0 as the top of the bracket.
            Return If(GetColumnValue(Of Double?)(Columns.LimiteSuperior), 0)
        End Get
	    
		Set(ByVal value As Double)
			SetColumnValue(Columns.LimiteSuperior, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property LimiteSuperiorHasValue As Boolean
        Get
            ' Reads LimiteSuperior as Double?, so a stored 0 gives True and a null gives False,
            ' while the LimiteSuperior getter returns 0 for both.
            Return Not GetColumnValue(Of Double?)(Columns.LimiteSuperior) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.LimiteSuperior)
            If Not ignoredValue Then
                SetColumnValue(Columns.LimiteSuperior, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    ' Example: a null LimiteSuperior reads 0 with HasValue False. Setting
                    ' LimiteSuperiorHasValue to True stores 0, after which it reads 0 with
                    ' HasValue True, so a check on HasValue now sees an upper bound of 0.
                    SetColumnValue(Columns.LimiteSuperior, 0)
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("Dep0")> _
    Public Property Dep0 As Double
        Get
            ' Dep0 through Dep4 and Dep5Mais are read the same way: each returns its stored
            ' Double, or 0 when its column is null.
            Return If(GetColumnValue(Of Double?)(Columns.Dep0), 0)
        End Get
	    
		Set(ByVal value As Double)
			SetColumnValue(Columns.Dep0, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property Dep0HasValue As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.Dep0) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.Dep0)
            If Not ignoredValue Then
                SetColumnValue(Columns.Dep0, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    ' Example: a null Dep0 becomes a stored 0 when Dep0HasValue is set to True.
                    ' Set back to False, it returns to null, and Dep0 still reads 0 throughout.
                    SetColumnValue(Columns.Dep0, 0)
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("Dep1")> _
    Public Property Dep1 As Double
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Dep1), 0)
        End Get
	    
		Set(ByVal value As Double)
			SetColumnValue(Columns.Dep1, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property Dep1HasValue As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.Dep1) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.Dep1)
            If Not ignoredValue Then
                SetColumnValue(Columns.Dep1, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    ' Same rule as AnoCivilHasValue: True fills a null Dep1 with 0 but keeps an
                    ' existing value such as 12.5, and False clears it whatever it holds.
                    SetColumnValue(Columns.Dep1, 0)
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("Dep2")> _
    Public Property Dep2 As Double
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Dep2), 0)
        End Get
	    
		Set(ByVal value As Double)
			SetColumnValue(Columns.Dep2, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property Dep2HasValue As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.Dep2) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.Dep2)
            If Not ignoredValue Then
                SetColumnValue(Columns.Dep2, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    ' Each Dep column has its own HasValue pair, so clearing Dep2 here leaves
                    ' Dep0, Dep1 and the other Dep columns untouched.
                    SetColumnValue(Columns.Dep2, 0)
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("Dep3")> _
    Public Property Dep3 As Double
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Dep3), 0)
        End Get
	    
		Set(ByVal value As Double)
			SetColumnValue(Columns.Dep3, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property Dep3HasValue As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.Dep3) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.Dep3)
            If Not ignoredValue Then
                SetColumnValue(Columns.Dep3, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    SetColumnValue(Columns.Dep3, 0)
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("Dep4")> _
    Public Property Dep4 As Double
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Dep4), 0)
        End Get
	    
		Set(ByVal value As Double)
			SetColumnValue(Columns.Dep4, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property Dep4HasValue As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.Dep4) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.Dep4)
            If Not ignoredValue Then
                SetColumnValue(Columns.Dep4, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    SetColumnValue(Columns.Dep4, 0)
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("Dep5Mais")> _
    Public Property Dep5Mais As Double
        Get
            ' This column holds the rate for five or more dependants, so larger counts all share
            ' it.
            Return If(GetColumnValue(Of Double?)(Columns.Dep5Mais), 0)
        End Get
	    
		Set(ByVal value As Double)
			SetColumnValue(Columns.Dep5Mais, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property Dep5MaisHasValue As Boolean
        Get
            ' Reads True only when Dep5Mais holds a number. Through the Dep5Mais getter, a stored
            ' 0 and a null both read 0.
            Return Not GetColumnValue(Of Double?)(Columns.Dep5Mais) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.Dep5Mais)
            If Not ignoredValue Then
                SetColumnValue(Columns.Dep5Mais, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    SetColumnValue(Columns.Dep5Mais, 0)
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime
        Get
            ' A null date reads as 1900-01-01, not DateTime.MinValue. CreatedOnHasValue writes the
            ' same 1900-01-01 when set to True, and ModifiedOn and DeletedOn behave the same way.
            Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn), new DateTime(1900,1,1))
        End Get
	    
		Set(ByVal value As DateTime)
			' The date is stored as given, 1900-01-01 included. Writing back a value read from a
			' null CreatedOn therefore turns that null into a stored 1900-01-01.
			SetColumnValue(Columns.CreatedOn, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
        Get
            ' This is the way to tell a stored 1900-01-01 from a null, because the CreatedOn
            ' getter returns that same date for both.
            Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not ignoredValue Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    ' When CreatedOn is null, setting CreatedOnHasValue to True stores 1900-01-01,
                    ' the fallback date. The CreatedOn getter reads the same before and after, and
                    ' only the HasValue result changes.
                    SetColumnValue(Columns.CreatedOn, CType(new DateTime(1900,1,1), DateTime))
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy) 
        End Get
	    
		Set(ByVal value As String)
			' Insert and Update set this from varCreatedBy like any other column. That is separate
			' from the user name they hand to Save.
			SetColumnValue(Columns.CreatedBy, value) 
		End Set
    End Property

 
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As DateTime
        Get
            ' ModifiedOn uses the same 1900-01-01 fallback as CreatedOn, so on a row where both
            ' are null the two dates compare as equal.
            Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn), new DateTime(1900,1,1))
        End Get
	    
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.ModifiedOn, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not ignoredValue Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, CType(new DateTime(1900,1,1), DateTime))
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy) 
        End Get
	    
		Set(ByVal value As String)
			SetColumnValue(Columns.ModifiedBy, value) 
		End Set
    End Property

 
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn As DateTime
        Get
            ' A row that was never deleted can read 1900-01-01 here. Check DeletedOnHasValue
            ' rather than comparing the date.
            Return If(GetColumnValue(Of DateTime?)(Columns.DeletedOn), new DateTime(1900,1,1))
        End Get
	    
		Set(ByVal value As DateTime)
			' A deletion date is removed by setting DeletedOnHasValue to False. Assigning
			' 1900-01-01 here stores that date instead of a null.
			SetColumnValue(Columns.DeletedOn, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property DeletedOnHasValue As Boolean
        Get
            Return Not GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not ignoredValue Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    SetColumnValue(Columns.DeletedOn, CType(new DateTime(1900,1,1), DateTime))
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy) 
        End Get
	    
		Set(ByVal value As String)
			' DeletedBy has no HasValue pair, so assigning Nothing is what leaves it null.
			SetColumnValue(Columns.DeletedBy, value) 
		End Set
    End Property

 
    <XmlAttribute("TxMarginalMaxima")> _
    Public Property TxMarginalMaxima As Double
        Get
            Return If(GetColumnValue(Of Double?)(Columns.TxMarginalMaxima), 0)
        End Get
	    
		Set(ByVal value As Double)
			SetColumnValue(Columns.TxMarginalMaxima, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property TxMarginalMaximaHasValue As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.TxMarginalMaxima) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.TxMarginalMaxima)
            If Not ignoredValue Then
                SetColumnValue(Columns.TxMarginalMaxima, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    SetColumnValue(Columns.TxMarginalMaxima, 0)
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("ParcelaAbater")> _
    Public Property ParcelaAbater As Double
        Get
            Return If(GetColumnValue(Of Double?)(Columns.ParcelaAbater), 0)
        End Get
	    
		Set(ByVal value As Double)
			' ParcelaAbater is stored as given. This setter does not consult
			' ParcelaAbaterComFormula or the X1 to X3 columns.
			SetColumnValue(Columns.ParcelaAbater, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property ParcelaAbaterHasValue As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.ParcelaAbater) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.ParcelaAbater)
            If Not ignoredValue Then
                SetColumnValue(Columns.ParcelaAbater, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    SetColumnValue(Columns.ParcelaAbater, 0)
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("ParcelaAbaterComFormula")> _
    Public Property ParcelaAbaterComFormula As Boolean
        Get
            ' A null flag reads as False. Rows that never set ParcelaAbaterComFormula look the
            ' same as rows where it is switched off, unless ParcelaAbaterComFormulaHasValue is
            ' checked.
            Return If(GetColumnValue(Of Boolean?)(Columns.ParcelaAbaterComFormula), False)
        End Get
	    
		Set(ByVal value As Boolean)
			' Assigning either True or False stores a non-null value, so
			' ParcelaAbaterComFormulaHasValue reads True afterwards in both cases.
			SetColumnValue(Columns.ParcelaAbaterComFormula, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property ParcelaAbaterComFormulaHasValue As Boolean
        Get
            Return Not GetColumnValue(Of Boolean?)(Columns.ParcelaAbaterComFormula) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of Boolean) = GetColumnValue(Of Boolean?)(Columns.ParcelaAbaterComFormula)
            If Not ignoredValue Then
                SetColumnValue(Columns.ParcelaAbaterComFormula, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    ' A null flag switched on this way becomes a stored False, the same value the
                    ' getter returned while the column was null.
                    SetColumnValue(Columns.ParcelaAbaterComFormula, CType(False, Boolean))
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("ParcelaAbaterX1")> _
    Public Property ParcelaAbaterX1 As Double
        Get
            ' ParcelaAbaterX1 reads 0 when null, like the other Double columns. Nothing in this
            ' class combines it with X2, X3 or ParcelaAbater.
            Return If(GetColumnValue(Of Double?)(Columns.ParcelaAbaterX1), 0)
        End Get
	    
		Set(ByVal value As Double)
			SetColumnValue(Columns.ParcelaAbaterX1, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property ParcelaAbaterX1HasValue As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.ParcelaAbaterX1) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.ParcelaAbaterX1)
            If Not ignoredValue Then
                SetColumnValue(Columns.ParcelaAbaterX1, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    SetColumnValue(Columns.ParcelaAbaterX1, 0)
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("ParcelaAbaterX2")> _
    Public Property ParcelaAbaterX2 As Double
        Get
            Return If(GetColumnValue(Of Double?)(Columns.ParcelaAbaterX2), 0)
        End Get
	    
		Set(ByVal value As Double)
			SetColumnValue(Columns.ParcelaAbaterX2, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property ParcelaAbaterX2HasValue As Boolean
        Get
            ' Same pattern as X1 and X3: the three columns are stored, read and cleared
            ' independently of one another.
            Return Not GetColumnValue(Of Double?)(Columns.ParcelaAbaterX2) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.ParcelaAbaterX2)
            If Not ignoredValue Then
                SetColumnValue(Columns.ParcelaAbaterX2, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    SetColumnValue(Columns.ParcelaAbaterX2, 0)
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("ParcelaAbaterX3")> _
    Public Property ParcelaAbaterX3 As Double
        Get
            Return If(GetColumnValue(Of Double?)(Columns.ParcelaAbaterX3), 0)
        End Get
	    
		Set(ByVal value As Double)
			SetColumnValue(Columns.ParcelaAbaterX3, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property ParcelaAbaterX3HasValue As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.ParcelaAbaterX3) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.ParcelaAbaterX3)
            If Not ignoredValue Then
                SetColumnValue(Columns.ParcelaAbaterX3, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    SetColumnValue(Columns.ParcelaAbaterX3, 0)
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("ParcelaAdicionalAbaterDep")> _
    Public Property ParcelaAdicionalAbaterDep As Double
        Get
            ' ParcelaAdicionalAbaterDep is read and stored like any other Double column here.
            ' Nothing in this class relates it to the Dep columns.
            Return If(GetColumnValue(Of Double?)(Columns.ParcelaAdicionalAbaterDep), 0)
        End Get
	    
		Set(ByVal value As Double)
			SetColumnValue(Columns.ParcelaAdicionalAbaterDep, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property ParcelaAdicionalAbaterDepHasValue As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.ParcelaAdicionalAbaterDep) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.ParcelaAdicionalAbaterDep)
            If Not ignoredValue Then
                SetColumnValue(Columns.ParcelaAdicionalAbaterDep, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    SetColumnValue(Columns.ParcelaAdicionalAbaterDep, 0)
                End If
            End If
        End Set
    End Property

 
    <XmlAttribute("TaxaEfetivaMensal")> _
    Public Property TaxaEfetivaMensal As Double
        Get
            Return If(GetColumnValue(Of Double?)(Columns.TaxaEfetivaMensal), 0)
        End Get
	    
		Set(ByVal value As Double)
			SetColumnValue(Columns.TaxaEfetivaMensal, value) 
		End Set
    End Property
    <XmlIgnore()> _
    Public Property TaxaEfetivaMensalHasValue As Boolean
        Get
            ' Reads TaxaEfetivaMensal as Double?, so a rate stored as 0 gives True and a null
            ' gives False, although the getter returns 0 for both.
            Return Not GetColumnValue(Of Double?)(Columns.TaxaEfetivaMensal) Is Nothing
        End Get
        Set(ByVal ignoredValue As Boolean)
            Dim v As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.TaxaEfetivaMensal)
            If Not ignoredValue Then
                SetColumnValue(Columns.TaxaEfetivaMensal, Nothing)
            Else
                If ignoredValue And Not v.HasValue Then
                    ' This is the last of 20 HasValue properties, one for each column that is
                    ' nullable and not a string.
                    SetColumnValue(Columns.TaxaEfetivaMensal, 0)
                End If
            End If
        End Set
    End Property


#End Region
    

#Region "Save/Insert/Update/Delete Methods and Shared Versions"

	
    ''' <summary>
    ''' Inserts one row. ID is not a parameter because it is an identity column that the database
    ''' fills in. Every nullable column receives a value here, since Integer, Double, Boolean and
    ''' DateTime cannot hold Nothing. To store a null, build the record yourself and set the
    ''' matching HasValue property to False before saving.
    ''' </summary>
    Public Shared Sub Insert(varAnoCivil as Integer,varTipo as String,varDescricao as String,varLimiteInferior as Double,varLimiteSuperior as Double,varDep0 as Double,varDep1 as Double,varDep2 as Double,varDep3 as Double,varDep4 as Double,varDep5Mais as Double,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String,varDeletedOn as DateTime,varDeletedBy as String,varTxMarginalMaxima as Double,varParcelaAbater as Double,varParcelaAbaterComFormula as Boolean,varParcelaAbaterX1 as Double,varParcelaAbaterX2 as Double,varParcelaAbaterX3 as Double,varParcelaAdicionalAbaterDep as Double,varTaxaEfetivaMensal as Double)
        ' The constructor applies the defaults, but every column except ID is then overwritten
        ' from the arguments. No default survives into the inserted row.
        Dim item As New TabelaIR()

        ' Values go through the typed properties, so each one lands in the column named in
        ' Columns. Nothing is written to the table until Save below.
        item.AnoCivil = varAnoCivil
        
        ' The String arguments are the only ones that can carry a null into the new row, by
        ' passing Nothing.
        item.Tipo = varTipo
        
        item.Descricao = varDescricao
        
        item.LimiteInferior = varLimiteInferior
        
        item.LimiteSuperior = varLimiteSuperior
        
        item.Dep0 = varDep0
        
        item.Dep1 = varDep1
        
        item.Dep2 = varDep2
        
        item.Dep3 = varDep3
        
        item.Dep4 = varDep4
        
        item.Dep5Mais = varDep5Mais
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.DeletedOn = varDeletedOn
        
        item.DeletedBy = varDeletedBy
        
        item.TxMarginalMaxima = varTxMarginalMaxima
        
        item.ParcelaAbater = varParcelaAbater
        
        ' The flag is always written as True or False here, never null.
        item.ParcelaAbaterComFormula = varParcelaAbaterComFormula
        
        item.ParcelaAbaterX1 = varParcelaAbaterX1
        
        item.ParcelaAbaterX2 = varParcelaAbaterX2
        
        item.ParcelaAbaterX3 = varParcelaAbaterX3
        
        item.ParcelaAdicionalAbaterDep = varParcelaAdicionalAbaterDep
        
        item.TaxaEfetivaMensal = varTaxaEfetivaMensal
        
	
        ' The audit user is the request's user inside a web request, and the thread principal
        ' otherwise. The same choice is repeated in Update.
        If(System.Web.HttpContext.Current IsNot Nothing)
            ' Save is the step that writes the row. Every line before it only fills the in-memory
            ' record, and the two branches differ only in where the user name comes from.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            ' Thread.CurrentPrincipal is read only when there is no current HttpContext, as in
            ' code that runs outside a request. The name it gives is passed to Save in the same
            ' way.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub
	
    ''' <summary>
    ''' Writes a whole row by its key. The parameters are value types, so a column that is null in
    ''' the database cannot stay null through this call. A Double goes back as whatever number is
    ''' passed, often the 0 the getters return for null. A date goes back as the value passed, often
    ''' 1900-01-01.
    ''' </summary>
    Public Shared Sub Update(varId as Integer , varAnoCivil as Integer,varTipo as String,varDescricao as String,varLimiteInferior as Double,varLimiteSuperior as Double,varDep0 as Double,varDep1 as Double,varDep2 as Double,varDep3 as Double,varDep4 as Double,varDep5Mais as Double,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String,varDeletedOn as DateTime,varDeletedBy as String,varTxMarginalMaxima as Double,varParcelaAbater as Double,varParcelaAbaterComFormula as Boolean,varParcelaAbaterX1 as Double,varParcelaAbaterX2 as Double,varParcelaAbaterX3 as Double,varParcelaAdicionalAbaterDep as Double,varTaxaEfetivaMensal as Double)
        ' From here up to the IsNew line, Update does the same work as Insert. The two methods
        ' differ only in assigning varId and in that flag.
        Dim item As New TabelaIR()

        ' Id selects the row that the update targets. It is the only value not taken as column
        ' data.
        item.Id = varId
		
        item.AnoCivil = varAnoCivil
        
        item.Tipo = varTipo
        
        item.Descricao = varDescricao
        
        item.LimiteInferior = varLimiteInferior
        
        item.LimiteSuperior = varLimiteSuperior
        
        item.Dep0 = varDep0
        
        item.Dep1 = varDep1
        
        item.Dep2 = varDep2
        
        item.Dep3 = varDep3
        
        item.Dep4 = varDep4
        
        item.Dep5Mais = varDep5Mais
        
        ' To change only some columns, one route is to load the row, for example with New
        ' TabelaIR(id), and pass each property back. A null CreatedOn read that way comes back as
        ' 1900-01-01 and is stored as that date.
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.DeletedOn = varDeletedOn
        
        item.DeletedBy = varDeletedBy
        
        item.TxMarginalMaxima = varTxMarginalMaxima
        
        item.ParcelaAbater = varParcelaAbater
        
        item.ParcelaAbaterComFormula = varParcelaAbaterComFormula
        
        item.ParcelaAbaterX1 = varParcelaAbaterX1
        
        item.ParcelaAbaterX2 = varParcelaAbaterX2
        
        item.ParcelaAbaterX3 = varParcelaAbaterX3
        
        item.ParcelaAdicionalAbaterDep = varParcelaAdicionalAbaterDep
        
        ' This is the last column assignment. The update covers the same 25 columns that Insert
        ' sets, plus the key.
        item.TaxaEfetivaMensal = varTaxaEfetivaMensal
        
        ' Update never reads the row first. New TabelaIR() starts out as a new record, and
        ' clearing IsNew here is what makes Save update the row with varId instead of inserting a
        ' second one. Every column, including CreatedOn, CreatedBy and the Deleted fields, is
        ' written from the arguments. Callers must therefore pass the row's current values for
        ' anything they do not mean to change.
        item.IsNew = false
		
        If(System.Web.HttpContext.Current IsNot Nothing)
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub
	
#End Region
	
#Region "Schema Accessor"

    Public Shared ReadOnly Property IdColumn As TableSchema.TableColumn
        Get
            ' These indexes follow the order in which GetTableSchema adds the columns, from ID at
            ' 0 to TaxaEfetivaMensal at 25. Adding, removing or reordering a column there shifts
            ' every later index. These accessors would then return the wrong column without
            ' raising any error.
            Return Schema.Columns(0)
        End Get
    End Property    
    
    ''' <summary>
    ''' Each accessor returns the TableColumn object itself, with the settings given in
    ''' GetTableSchema. AnoCivilColumn, for example, reports Int32, nullable and not a key.
    ''' </summary>
    Public Shared ReadOnly Property AnoCivilColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property    
    
    ''' <summary>
    ''' TipoColumn.MaxLength reads 50, the limit set in GetTableSchema, and a caller can check it
    ''' before assigning Tipo.
    ''' </summary>
    Public Shared ReadOnly Property TipoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property    
    
    Public Shared ReadOnly Property DescricaoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property    
    
    Public Shared ReadOnly Property LimiteInferiorColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property    
    
    Public Shared ReadOnly Property LimiteSuperiorColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property    
    
    ''' <summary>
    ''' The six Dep accessors run from Dep0 at index 6 to Dep5Mais at index 11, one step per column,
    ''' matching the Dep group in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Dep0Column As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property    
    
    Public Shared ReadOnly Property Dep1Column As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property    
    
    Public Shared ReadOnly Property Dep2Column As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property    
    
    Public Shared ReadOnly Property Dep3Column As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property    
    
    Public Shared ReadOnly Property Dep4Column As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property    
    
    Public Shared ReadOnly Property Dep5MaisColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property    
    
    ''' <summary>
    ''' CreatedOnColumn through DeletedByColumn cover indexes 12 to 17 and alternate between a
    ''' DateTime column and an AnsiString column.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property    
    
    Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property    
    
    Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property    
    
    Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property    
    
    Public Shared ReadOnly Property DeletedOnColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property    
    
    Public Shared ReadOnly Property DeletedByColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property    
    
    Public Shared ReadOnly Property TxMarginalMaximaColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property    
    
    Public Shared ReadOnly Property ParcelaAbaterColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property    
    
    ''' <summary>
    ''' The only accessor that returns a Boolean column.
    ''' </summary>
    Public Shared ReadOnly Property ParcelaAbaterComFormulaColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property    
    
    Public Shared ReadOnly Property ParcelaAbaterX1Column As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property    
    
    Public Shared ReadOnly Property ParcelaAbaterX2Column As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property    
    
    Public Shared ReadOnly Property ParcelaAbaterX3Column As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property    
    
    Public Shared ReadOnly Property ParcelaAdicionalAbaterDepColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property    
    
    ''' <summary>
    ''' This is the highest index in use. With 26 columns in the schema, no column sits past this
    ''' one.
    ''' </summary>
    Public Shared ReadOnly Property TaxaEfetivaMensalColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property    
    
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Column names used by the property getters and setters. Each string must match a ColumnName
    ''' set in GetTableSchema exactly. The key column is "ID", while the property is Id.
    ''' </summary>
    Public Structure Columns
        
        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member. Every name below is
        ''' Shared, so this field is what satisfies that rule.
        ''' </summary>
        Dim x As Integer

        ''' <summary>
        ''' Properties pass these strings to GetColumnValue and SetColumnValue, so a misspelled
        ''' entry would name no column in the schema.
        ''' </summary>
        Public Shared Id As String = "ID"
        Public Shared AnoCivil As String = "AnoCivil"
        Public Shared Tipo As String = "Tipo"
        Public Shared Descricao As String = "Descricao"
        Public Shared LimiteInferior As String = "LimiteInferior"
        Public Shared LimiteSuperior As String = "LimiteSuperior"
        Public Shared Dep0 As String = "Dep0"
        Public Shared Dep1 As String = "Dep1"
        Public Shared Dep2 As String = "Dep2"
        Public Shared Dep3 As String = "Dep3"
        Public Shared Dep4 As String = "Dep4"
        Public Shared Dep5Mais As String = "Dep5Mais"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        Public Shared TxMarginalMaxima As String = "TxMarginalMaxima"
        Public Shared ParcelaAbater As String = "ParcelaAbater"
        Public Shared ParcelaAbaterComFormula As String = "ParcelaAbaterComFormula"
        Public Shared ParcelaAbaterX1 As String = "ParcelaAbaterX1"
        Public Shared ParcelaAbaterX2 As String = "ParcelaAbaterX2"
        Public Shared ParcelaAbaterX3 As String = "ParcelaAbaterX3"
        Public Shared ParcelaAdicionalAbaterDep As String = "ParcelaAdicionalAbaterDep"
        ''' <summary>
        ''' This list is one of the places a new column has to appear, alongside its Add call in
        ''' GetTableSchema, its index accessor and its property.
        ''' </summary>
        Public Shared TaxaEfetivaMensal As String = "TaxaEfetivaMensal"
        
    End Structure
    
#End Region
    
End Class
End Namespace
