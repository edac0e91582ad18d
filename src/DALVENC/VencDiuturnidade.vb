' Maps rows of the "VencDiuturnidades" table in the "dbo" schema, reached through the
' "SubSonicProviderVencimentosP" provider, onto a SubSonic ActiveRecord class. GetTableSchema
' builds the column list once, and every later step relies on it: the constructors, CreateQuery,
' the typed properties and the shared column accessors. Properties read and write values through
' the base class by the names kept in the Columns structure. Numeric and date columns are
' nullable, so each gets a plain property that turns NULL into a default and a paired HasValue
' property that can see and set NULL. The shared Insert and Update helpers fill a new instance
' from parameters and save it under the current user's name.
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALVENC
''' <summary>
''' Column values live in the ActiveRecord base, not in fields of this class. The XmlAttribute names
''' on the properties match the database column names, so an XML form of an instance uses the same
''' names as the table.
''' </summary>
<Serializable()> _
Public Class VencDiuturnidade
    Inherits ActiveRecord(Of VencDiuturnidade)
#Region " Constructors "

    ''' <summary>
    ''' The schema must exist before defaults are applied, because defaults are set per column.
    ''' MarkNew comes last, so a later Save inserts a row instead of updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
         InitSetDefaults()
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Unlike the parameterless constructor, this one applies no defaults at all when
    ''' useDatabaseDefaults is False. With True, ForceDefaults fills the columns instead of
    ''' SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Keeps the default step shared by the parameterless, key and column-value constructors in one
    ''' place.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Defaults are applied first and then replaced by whatever LoadByKey reads for the primary key
    ''' (the ID column). Unlike the other constructors, this one does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
         SetSQLProps()
         InitSetDefaults()
         LoadByKey(keyID)
     End Sub
     
     ''' <summary>
     ''' Loads by any column named in Columns, for example New(Columns.IDFuncionario, 7). The
     ''' defaults set just before act only as a fallback for columns the load does not fill.
     ''' </summary>
     Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
         SetSQLProps()
         InitSetDefaults()
         LoadByParam(columnName,columnValue)
     End Sub

#End Region

#Region " Schema and Query Accessor  "

    ''' <summary>
    ''' Each constructor and the Schema property call this. Repeat calls do little, because
    ''' GetTableSchema only builds when IsSchemaInitialized is false.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub
	
    ''' <summary>
    ''' Shared code that never creates an instance, such as CreateQuery or the xxxColumn accessors,
    ''' gets a built schema on first use through this property.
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
    ''' The whole body is guarded, so the columns are created and registered once for the type, not
    ''' once per object.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then        
            'Schema declaration
            Dim schema As New TableSchema.Table("VencDiuturnidades", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            ' Columns are appended in the order below, and that order sets the indexes used by the
            ' shared xxxColumn properties: ID is 0 and DeletedBy is 16.
            schema.Columns = new TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarId As New TableSchema.TableColumn(schema)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            ' ID is the auto-increment primary key. An insert leaves its value to the database,
            ' and Update finds the row to change by this value.
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False
            schema.Columns.Add(colvarId)
            
            Dim colvarIDVencimento As New TableSchema.TableColumn(schema)
            colvarIDVencimento.ColumnName = "IDVencimento"
            colvarIDVencimento.DataType = DbType.Int32
            colvarIDVencimento.MaxLength = 0
            colvarIDVencimento.AutoIncrement = False
            ' Every column except ID is nullable. That is why the matching properties read
            ' Integer?, Double? or DateTime? and then map NULL to a default.
            colvarIDVencimento.IsNullable = True
            colvarIDVencimento.IsPrimaryKey = False
            colvarIDVencimento.IsForeignKey = False
            colvarIDVencimento.IsReadOnly = False
            schema.Columns.Add(colvarIDVencimento)
            
            Dim colvarIDFuncionario As New TableSchema.TableColumn(schema)
            colvarIDFuncionario.ColumnName = "IDFuncionario"
            colvarIDFuncionario.DataType = DbType.Int32
            colvarIDFuncionario.MaxLength = 0
            colvarIDFuncionario.AutoIncrement = False
            colvarIDFuncionario.IsNullable = True
            colvarIDFuncionario.IsPrimaryKey = False
            colvarIDFuncionario.IsForeignKey = False
            colvarIDFuncionario.IsReadOnly = False
            schema.Columns.Add(colvarIDFuncionario)
            
            Dim colvarAnoCivil As New TableSchema.TableColumn(schema)
            colvarAnoCivil.ColumnName = "AnoCivil"
            colvarAnoCivil.DataType = DbType.Int32
            colvarAnoCivil.MaxLength = 0
            colvarAnoCivil.AutoIncrement = False
            colvarAnoCivil.IsNullable = True
            colvarAnoCivil.IsPrimaryKey = False
            colvarAnoCivil.IsForeignKey = False
            colvarAnoCivil.IsReadOnly = False
            schema.Columns.Add(colvarAnoCivil)
            
            Dim colvarMes As New TableSchema.TableColumn(schema)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            schema.Columns.Add(colvarMes)
            
            Dim colvarNumDiut As New TableSchema.TableColumn(schema)
            colvarNumDiut.ColumnName = "NumDiut"
            ' NumDiut and the columns from Valor through TotalR are stored as Double, so the
            ' values are binary floating point, not decimal.
            colvarNumDiut.DataType = DbType.Double
            colvarNumDiut.MaxLength = 0
            colvarNumDiut.AutoIncrement = False
            colvarNumDiut.IsNullable = True
            colvarNumDiut.IsPrimaryKey = False
            colvarNumDiut.IsForeignKey = False
            colvarNumDiut.IsReadOnly = False
            schema.Columns.Add(colvarNumDiut)
            
            Dim colvarValor As New TableSchema.TableColumn(schema)
            colvarValor.ColumnName = "Valor"
            colvarValor.DataType = DbType.Double
            colvarValor.MaxLength = 0
            colvarValor.AutoIncrement = False
            colvarValor.IsNullable = True
            colvarValor.IsPrimaryKey = False
            colvarValor.IsForeignKey = False
            colvarValor.IsReadOnly = False
            schema.Columns.Add(colvarValor)
            
            Dim colvarTotal As New TableSchema.TableColumn(schema)
            colvarTotal.ColumnName = "Total"
            colvarTotal.DataType = DbType.Double
            colvarTotal.MaxLength = 0
            colvarTotal.AutoIncrement = False
            colvarTotal.IsNullable = True
            colvarTotal.IsPrimaryKey = False
            colvarTotal.IsForeignKey = False
            colvarTotal.IsReadOnly = False
            schema.Columns.Add(colvarTotal)
            
            Dim colvarNumDiutR As New TableSchema.TableColumn(schema)
            colvarNumDiutR.ColumnName = "NumDiutR"
            colvarNumDiutR.DataType = DbType.Double
            colvarNumDiutR.MaxLength = 0
            colvarNumDiutR.AutoIncrement = False
            colvarNumDiutR.IsNullable = True
            colvarNumDiutR.IsPrimaryKey = False
            colvarNumDiutR.IsForeignKey = False
            colvarNumDiutR.IsReadOnly = False
            schema.Columns.Add(colvarNumDiutR)
            
            Dim colvarValorR As New TableSchema.TableColumn(schema)
            colvarValorR.ColumnName = "ValorR"
            colvarValorR.DataType = DbType.Double
            colvarValorR.MaxLength = 0
            colvarValorR.AutoIncrement = False
            colvarValorR.IsNullable = True
            colvarValorR.IsPrimaryKey = False
            colvarValorR.IsForeignKey = False
            colvarValorR.IsReadOnly = False
            schema.Columns.Add(colvarValorR)
            
            Dim colvarTotalR As New TableSchema.TableColumn(schema)
            colvarTotalR.ColumnName = "TotalR"
            colvarTotalR.DataType = DbType.Double
            colvarTotalR.MaxLength = 0
            colvarTotalR.AutoIncrement = False
            colvarTotalR.IsNullable = True
            colvarTotalR.IsPrimaryKey = False
            colvarTotalR.IsForeignKey = False
            colvarTotalR.IsReadOnly = False
            schema.Columns.Add(colvarTotalR)
            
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
            ' The audit user columns are non-Unicode strings of at most 100 characters. The name
            ' passed to Save in Insert and Update should fit that limit.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 100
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
            colvarModifiedBy.MaxLength = 100
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)
            
            Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schema.Columns.Add(colvarDeletedOn)
            
            Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 100
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schema.Columns.Add(colvarDeletedBy)
            
            ' Stores the finished table where the Schema property reads it.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencDiuturnidades",schema)
        End If
    End Sub    
    
    ''' <summary>
    ''' Returns a SubSonic Query already bound to this table. Reading Schema builds the schema first
    ''' if no instance has been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
	
#End Region	

#Region " Props "
  
	''' <summary>
	''' ID is read as a plain Integer with no NULL handling, since the schema marks it as not
	''' nullable. There is no IdHasValue partner for this reason.
	''' </summary>
	<XmlAttribute("Id")> _
	Public Property Id() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Id)
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.Id, value )
		End Set
	End Property
		
	<XmlAttribute("IDVencimento")> _
	Public Property IDVencimento() As Integer
		Get
		    ' Reads as Integer? so a NULL column comes back as Nothing and does not fail the
		    ' conversion. If the column is NULL, this getter returns 0 and IDVencimentoHasValue
		    ' returns False, so callers must check HasValue to tell a real 0 from a missing value.
		    Dim result = GetColumnValue(Of Integer?)(Columns.IDVencimento)
		    if result Is Nothing
		        Return 0
		    End If
		    return result
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.IDVencimento, value )
		End Set
	End Property
	
	''' <summary>
	''' Marked XmlIgnore so the flag is not written as a separate XML attribute; it only reflects
	''' whether IDVencimento is NULL.
	''' </summary>
	<XmlIgnore()> _
	Public Property IDVencimentoHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Integer?)(Columns.IDVencimento) Is Nothing
        End Get
        Set(value As Boolean)
            ' Setter rules: False always writes NULL. True writes 0 only when the column is NULL
            ' now, so a stored 42 stays 42 and a NULL becomes 0.
            Dim columnValue as Integer? = GetColumnValue(Of Integer?)(Columns.IDVencimento)
            If Not value Then
               SetColumnValue(Columns.IDVencimento, Nothing)
            ElseIf value AndAlso columnValue Is Nothing
               SetColumnValue(Columns.IDVencimento, 0)
            End If
        End Set
    End Property
    
	<XmlAttribute("IDFuncionario")> _
	Public Property IDFuncionario() As Integer
		Get
		    ' Same NULL handling as IDVencimento: a NULL IDFuncionario reads as 0.
		    Dim result = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
		    if result Is Nothing
		        Return 0
		    End If
		    return result
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.IDFuncionario, value )
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property IDFuncionarioHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Integer?)(Columns.IDFuncionario) Is Nothing
        End Get
        Set(value As Boolean)
            ' False clears IDFuncionario to NULL; True only turns a NULL into 0 and leaves an
            ' existing number alone.
            Dim columnValue as Integer? = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
            If Not value Then
               SetColumnValue(Columns.IDFuncionario, Nothing)
            ElseIf value AndAlso columnValue Is Nothing
               SetColumnValue(Columns.IDFuncionario, 0)
            End If
        End Set
    End Property
    
	<XmlAttribute("AnoCivil")> _
	Public Property AnoCivil() As Integer
		Get
		    ' A NULL AnoCivil reads as 0, the same as a stored 0. AnoCivilHasValue tells the two
		    ' apart.
		    Dim result = GetColumnValue(Of Integer?)(Columns.AnoCivil)
		    if result Is Nothing
		        Return 0
		    End If
		    return result
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.AnoCivil, value )
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property AnoCivilHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Integer?)(Columns.AnoCivil) Is Nothing
        End Get
        Set(value As Boolean)
            Dim columnValue as Integer? = GetColumnValue(Of Integer?)(Columns.AnoCivil)
            If Not value Then
               SetColumnValue(Columns.AnoCivil, Nothing)
            ElseIf value AndAlso columnValue Is Nothing
               SetColumnValue(Columns.AnoCivil, 0)
            End If
        End Set
    End Property
    
	<XmlAttribute("Mes")> _
	Public Property Mes() As Integer
		Get
		    ' A NULL Mes reads as 0. Use MesHasValue to tell it from a stored 0.
		    Dim result = GetColumnValue(Of Integer?)(Columns.Mes)
		    if result Is Nothing
		        Return 0
		    End If
		    return result
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.Mes, value )
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property MesHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Integer?)(Columns.Mes) Is Nothing
        End Get
        Set(value As Boolean)
            Dim columnValue as Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            If Not value Then
               SetColumnValue(Columns.Mes, Nothing)
            ElseIf value AndAlso columnValue Is Nothing
               SetColumnValue(Columns.Mes, 0)
            End If
        End Set
    End Property
    
	<XmlAttribute("NumDiut")> _
	Public Property NumDiut() As Double
		Get
		    ' Double columns use the same pattern as the integer ones, with 0.0 in place of NULL.
		    Dim result = GetColumnValue(Of Double?)(Columns.NumDiut)
		    if result Is Nothing
		        Return 0.0
		    End If
		    return result
		End Get
		Set(value As Double)
			SetColumnValue(Columns.NumDiut, value )
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property NumDiutHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.NumDiut) Is Nothing
        End Get
        Set(value As Boolean)
            ' True on a NULL NumDiut stores 0, and False stores NULL. The same rule holds for
            ' every Double HasValue setter below.
            Dim columnValue as Double? = GetColumnValue(Of Double?)(Columns.NumDiut)
            If Not value Then
               SetColumnValue(Columns.NumDiut, Nothing)
            ElseIf value AndAlso columnValue Is Nothing
               SetColumnValue(Columns.NumDiut, 0)
            End If
        End Set
    End Property
    
	<XmlAttribute("Valor")> _
	Public Property Valor() As Double
		Get
		    ' A NULL Valor reads as 0.0.
		    Dim result = GetColumnValue(Of Double?)(Columns.Valor)
		    if result Is Nothing
		        Return 0.0
		    End If
		    return result
		End Get
		Set(value As Double)
			SetColumnValue(Columns.Valor, value )
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property ValorHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.Valor) Is Nothing
        End Get
        Set(value As Boolean)
            Dim columnValue as Double? = GetColumnValue(Of Double?)(Columns.Valor)
            If Not value Then
               SetColumnValue(Columns.Valor, Nothing)
            ElseIf value AndAlso columnValue Is Nothing
               SetColumnValue(Columns.Valor, 0)
            End If
        End Set
    End Property
    
	<XmlAttribute("Total")> _
	Public Property Total() As Double
		Get
		    ' A NULL Total reads as 0.0. The value is read as stored, not worked out from other
		    ' columns here.
		    Dim result = GetColumnValue(Of Double?)(Columns.Total)
		    if result Is Nothing
		        Return 0.0
		    End If
		    return result
		End Get
		Set(value As Double)
			SetColumnValue(Columns.Total, value )
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property TotalHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.Total) Is Nothing
        End Get
        Set(value As Boolean)
            Dim columnValue as Double? = GetColumnValue(Of Double?)(Columns.Total)
            If Not value Then
               SetColumnValue(Columns.Total, Nothing)
            ElseIf value AndAlso columnValue Is Nothing
               SetColumnValue(Columns.Total, 0)
            End If
        End Set
    End Property
    
	<XmlAttribute("NumDiutR")> _
	Public Property NumDiutR() As Double
		Get
		    ' A NULL NumDiutR reads as 0.0, the same as the NumDiut getter.
		    Dim result = GetColumnValue(Of Double?)(Columns.NumDiutR)
		    if result Is Nothing
		        Return 0.0
		    End If
		    return result
		End Get
		Set(value As Double)
			SetColumnValue(Columns.NumDiutR, value )
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property NumDiutRHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.NumDiutR) Is Nothing
        End Get
        Set(value As Boolean)
            Dim columnValue as Double? = GetColumnValue(Of Double?)(Columns.NumDiutR)
            If Not value Then
               SetColumnValue(Columns.NumDiutR, Nothing)
            ElseIf value AndAlso columnValue Is Nothing
               SetColumnValue(Columns.NumDiutR, 0)
            End If
        End Set
    End Property
    
	<XmlAttribute("ValorR")> _
	Public Property ValorR() As Double
		Get
		    ' A NULL ValorR reads as 0.0.
		    Dim result = GetColumnValue(Of Double?)(Columns.ValorR)
		    if result Is Nothing
		        Return 0.0
		    End If
		    return result
		End Get
		Set(value As Double)
			SetColumnValue(Columns.ValorR, value )
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property ValorRHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.ValorR) Is Nothing
        End Get
        Set(value As Boolean)
            Dim columnValue as Double? = GetColumnValue(Of Double?)(Columns.ValorR)
            If Not value Then
               SetColumnValue(Columns.ValorR, Nothing)
            ElseIf value AndAlso columnValue Is Nothing
               SetColumnValue(Columns.ValorR, 0)
            End If
        End Set
    End Property
    
	<XmlAttribute("TotalR")> _
	Public Property TotalR() As Double
		Get
		    ' A NULL TotalR reads as 0.0.
		    Dim result = GetColumnValue(Of Double?)(Columns.TotalR)
		    if result Is Nothing
		        Return 0.0
		    End If
		    return result
		End Get
		Set(value As Double)
			SetColumnValue(Columns.TotalR, value )
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property TotalRHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Double?)(Columns.TotalR) Is Nothing
        End Get
        Set(value As Boolean)
            Dim columnValue as Double? = GetColumnValue(Of Double?)(Columns.TotalR)
            If Not value Then
               SetColumnValue(Columns.TotalR, Nothing)
            ElseIf value AndAlso columnValue Is Nothing
               SetColumnValue(Columns.TotalR, 0)
            End If
        End Set
    End Property
    
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As DateTime
		Get
		    ' A NULL date comes back as the fixed DateTime built in the next lines, not as
		    ' DateTime.MinValue. Code that checks for "no date" must compare against that value or
		    ' use CreatedOnHasValue.
		    Dim result = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
		    if result Is Nothing
		        Return New DateTime(1900, 1, 1)
		    End If
		    return result
		End Get
		Set(value As DateTime)
			SetColumnValue(Columns.CreatedOn, value )
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
        End Get
        Set(value As Boolean)
            Dim columnValue as DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
               SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value AndAlso columnValue Is Nothing
               ' Setting HasValue to True on a NULL date stores the same placeholder date that the
               ' getter returns for NULL. After that the column is no longer NULL, yet it still
               ' reads as the same value.
               SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy() As String
		Get
			' String columns need no nullable wrapper. The getter returns whatever the base
			' returns for the column, with nothing put in its place.
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(value As String)
			SetColumnValue(Columns.CreatedBy, value )
		End Set
	End Property
		
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn() As DateTime
		Get
		    ' ModifiedOn follows the same rule as CreatedOn: NULL reads as the placeholder date.
		    Dim result = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
		    if result Is Nothing
		        Return New DateTime(1900, 1, 1)
		    End If
		    return result
		End Get
		Set(value As DateTime)
			SetColumnValue(Columns.ModifiedOn, value )
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
        End Get
        Set(value As Boolean)
            ' False clears ModifiedOn to NULL; True only fills a NULL with the placeholder date.
            Dim columnValue as DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
               SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value AndAlso columnValue Is Nothing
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
			SetColumnValue(Columns.ModifiedBy, value )
		End Set
	End Property
		
	<XmlAttribute("DeletedOn")> _
	Public Property DeletedOn() As DateTime
		Get
		    ' DeletedOn uses the same NULL-to-placeholder rule. A NULL here reads the same as a
		    ' row stamped with that placeholder, unless DeletedOnHasValue is checked.
		    Dim result = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
		    if result Is Nothing
		        Return New DateTime(1900, 1, 1)
		    End If
		    return result
		End Get
		Set(value As DateTime)
			SetColumnValue(Columns.DeletedOn, value )
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property DeletedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing
        End Get
        Set(value As Boolean)
            ' False clears DeletedOn to NULL; True only fills a NULL with the placeholder date.
            Dim columnValue as DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not value Then
               SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value AndAlso columnValue Is Nothing
               SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
	<XmlAttribute("DeletedBy")> _
	Public Property DeletedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.DeletedBy)
		End Get
		Set(value As String)
			SetColumnValue(Columns.DeletedBy, value )
		End Set
	End Property
	

#End Region

#Region " Methods "

   ''' <summary>
   ''' Every parameter except the strings is a non-nullable value type, so a row inserted this way
   ''' never has NULL in its numeric or date columns. To store NULL there, build an instance, clear
   ''' the needed HasValue properties and call Save on it. ID is not a parameter, because the
   ''' database assigns it.
   ''' </summary>
   Public Shared Sub Insert(varIDVencimento As Integer, varIDFuncionario As Integer, varAnoCivil As Integer, varMes As Integer, varNumDiut As Double, varValor As Double, varTotal As Double, varNumDiutR As Double, varValorR As Double, varTotalR As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        ' The parameterless constructor applies defaults and marks the item new, so Save below
        ' performs an insert.
        Dim item as New VencDiuturnidade()
        
        item.IDVencimento = varIDVencimento
        
        item.IDFuncionario = varIDFuncionario
        
        item.AnoCivil = varAnoCivil
        
        item.Mes = varMes
        
        item.NumDiut = varNumDiut
        
        item.Valor = varValor
        
        item.Total = varTotal
        
        item.NumDiutR = varNumDiutR
        
        item.ValorR = varValorR
        
        item.TotalR = varTotalR
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.DeletedOn = varDeletedOn
        
        item.DeletedBy = varDeletedBy
        
	    ' Inside an ASP.NET request the name comes from the web user. Elsewhere, such as in a
	    ' service or batch process, it comes from the thread's principal. Either way, the name
	    ' goes to Save as the acting user.
	    If System.Web.HttpContext.Current IsNot Nothing Then
		    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
    End Sub
    
   ''' <summary>
   ''' Builds the row from the parameters, not from the database, so every column, the audit ones
   ''' included, takes the supplied value. Callers must pass the current values for any field they
   ''' do not mean to change.
   ''' </summary>
   Public Shared Sub Update(varId As Integer, varIDVencimento As Integer, varIDFuncionario As Integer, varAnoCivil As Integer, varMes As Integer, varNumDiut As Double, varValor As Double, varTotal As Double, varNumDiutR As Double, varValorR As Double, varTotalR As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
	    Dim item As New VencDiuturnidade()
	    
		' The row is chosen by Id, so varId must be the key of an existing row.
		item.Id = varId
		
		item.IDVencimento = varIDVencimento
		
		item.IDFuncionario = varIDFuncionario
		
		item.AnoCivil = varAnoCivil
		
		item.Mes = varMes
		
		item.NumDiut = varNumDiut
		
		item.Valor = varValor
		
		item.Total = varTotal
		
		item.NumDiutR = varNumDiutR
		
		item.ValorR = varValorR
		
		item.TotalR = varTotalR
		
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
		item.DeletedOn = varDeletedOn
		
		item.DeletedBy = varDeletedBy
		
	    ' A freshly built instance is marked new by its constructor. Clearing IsNew makes Save
	    ' treat it as an existing row and update it, instead of inserting a duplicate.
	    item.IsNew = False
	
    	' The user is chosen the same way as in Insert: the web user inside a request, otherwise
    	' the thread principal.
    	If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
		    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
    	End If
   End Sub
   
#End Region


#Region " Shared Columns "
    
	''' <summary>
	''' These accessors read by position, so each index depends on the order of the Add calls in
	''' GetTableSchema. Inserting a column there shifts every index that follows.
	''' </summary>
	Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
    End Property
	
	''' <summary>
	''' Index 1 is the second column added, IDVencimento.
	''' </summary>
	Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
    End Property
	
	Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
    End Property
	
	Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
    End Property
	
	Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
    End Property
	
	''' <summary>
	''' Index 5 is NumDiut, the first Double column.
	''' </summary>
	Public Shared ReadOnly Property NumDiutColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
    End Property
	
	Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
    End Property
	
	Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(7)
		End Get
    End Property
	
	Public Shared ReadOnly Property NumDiutRColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
    End Property
	
	Public Shared ReadOnly Property ValorRColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
    End Property
	
	''' <summary>
	''' Index 10 is TotalR, the last of the numeric columns.
	''' </summary>
	Public Shared ReadOnly Property TotalRColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(10)
		End Get
    End Property
	
	''' <summary>
	''' Indexes 11 through 16 are the six audit columns, in the order CreatedOn, CreatedBy,
	''' ModifiedOn, ModifiedBy, DeletedOn, DeletedBy.
	''' </summary>
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(11)
		End Get
    End Property
	
	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(12)
		End Get
    End Property
	
	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(13)
		End Get
    End Property
	
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(14)
		End Get
    End Property
	
	Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(15)
		End Get
    End Property
	
	Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
		Get
			' Index 16 is the last column. A table with fewer added columns would make this getter
			' fail.
			Return Schema.Columns(16)
		End Get
    End Property
	
#End Region	

#Region " Columns Struct "
	''' <summary>
	''' Holds the column names used as keys by the property getters and setters. Each string must
	''' match a ColumnName set in GetTableSchema, or the base class will not find the column.
	''' </summary>
	Public Structure Columns
	    
		 ''' <summary>
		 ''' A Visual Basic Structure must declare at least one instance member. This field lets the
		 ''' Structure hold the shared name constants.
		 ''' </summary>
		 Dim x As Integer
		 ''' <summary>
		 ''' The key column is named "ID" in the database, not "Id", and that spelling is what the
		 ''' lookups use.
		 ''' </summary>
		 Shared Id As String = "ID"
		 Shared IDVencimento As String = "IDVencimento"
		 Shared IDFuncionario As String = "IDFuncionario"
		 Shared AnoCivil As String = "AnoCivil"
		 Shared Mes As String = "Mes"
		 Shared NumDiut As String = "NumDiut"
		 Shared Valor As String = "Valor"
		 Shared Total As String = "Total"
		 Shared NumDiutR As String = "NumDiutR"
		 Shared ValorR As String = "ValorR"
		 Shared TotalR As String = "TotalR"
		 Shared CreatedOn As String = "CreatedOn"
		 Shared CreatedBy As String = "CreatedBy"
		 Shared ModifiedOn As String = "ModifiedOn"
		 Shared ModifiedBy As String = "ModifiedBy"
		 Shared DeletedOn As String = "DeletedOn"
		 Shared DeletedBy As String = "DeletedBy"
	End Structure
#End Region	
End Class
End Namespace
