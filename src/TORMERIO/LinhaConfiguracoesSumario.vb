' Maps rows of the table C_LinhaConfiguracoesSumarios, reached through the provider
' "SubSonicProviderIdentificacao", to an ActiveRecord object with typed properties, and adds a
' list type that can prune itself in memory. Every constructor and the static accessors call
' SetSQLProps first; it builds the nine-column schema once and registers it with the provider, and
' loading, querying and the positional column accessors all rely on it. Each property reads and
' writes through GetColumnValue and SetColumnValue, keyed by the names in the Columns structure.
' The companion HasValue properties expose the nulls that the plain Integer and DateTime getters
' hide. The static Insert and Update build a record from their arguments and save it under the
' name of the current web or thread identity.
Imports System.Reflection
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.TORMERIO

''' <summary>
''' Strongly-typed collection for the LinhaConfiguracoesSumario class.
''' </summary>
<Serializable()> _
Public Class LinhaConfiguracoesSumarioCollection
    Inherits ActiveList(Of LinhaConfiguracoesSumario, LinhaConfiguracoesSumarioCollection)
    Public Sub New()
    End Sub
    
    ''' <summary>
    ''' Removes, in place, every item that fails any Equals test in the inherited wheres list, then
    ''' returns this same list rather than a copy.
    ''' </summary>
    Public Function Filter() As LinhaConfiguracoesSumarioCollection
        ' Walks from the last index down, so removing an item never shifts the indices of items
        ' still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As LinhaConfiguracoesSumario = Me(i)
            ' A single failing test is enough to drop the item; all tests must pass for it to
            ' stay.
            For Each test As Where In wheres
                
                Dim remove As Boolean = False
                ' The Where column name is matched to a public instance property ignoring case, so
                ' "fk_configuracao" resolves to Fk_Configuracao.
                Dim pi As PropertyInfo = item.GetType().GetProperty(test.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    ' The value is read through the typed property, so a null nullable column
                    ' arrives here as 0 or as the 1900-01-01 date, not as Nothing.
                    Dim compareTo As Object = pi.GetValue(item, Nothing)
                    
                    ' Only Comparison.Equals can remove an item; a Where with any other comparison
                    ' leaves remove False, so the item is kept.
                    Select Case test.Comparison
                        Case Comparison.Equals
                            ' Object.Equals on boxed values also compares their types, so a
                            ' property value of Integer 3 does not equal a parameter of Long 3,
                            ' and the item is removed.
                            If Not Object.Equals(compareTo, test.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                
                ' Leaving the inner loop after a removal keeps the same item from being removed
                ' twice when several tests fail.
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
                
            Next
        Next
        Return Me
    End Function
    
End Class

''' <summary>
''' This is an ActiveRecord class which wraps the C_LinhaConfiguracoesSumarios table.
''' </summary>
<Serializable()> _
Public Class LinhaConfiguracoesSumario
    Inherits ActiveRecord(Of LinhaConfiguracoesSumario)
    
    #Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Used for a new row: applies the defaults through SetDefaults, then marks the record new so
    ''' that Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips SetDefaults; ForceDefaults is applied only when asked, and the record is still marked
    ''' new.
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
    ''' SetSQLProps must run before LoadByKey, because the load depends on the table schema being
    ''' registered.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads the record whose column named columnName equals columnValue, after the schema has been
    ''' set up.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
    #End Region
    
    #Region "Schema and Query Accessor"
    
    ''' <summary>
    ''' Lazily builds the schema on first use, so static callers such as CreateQuery and the column
    ''' accessors work before any instance exists.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property
    
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    
    ''' <summary>
    ''' Runs its body only while IsSchemaInitialized is false, so repeated calls from every
    ''' constructor do not rebuild or re-register the schema.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("C_LinhaConfiguracoesSumarios", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            ' The order of the Columns.Add calls below fixes each column's index: PK is 0,
            ' FK_Configuracao 1, and so on up to ModifiedBy at 8, which the accessors in the
            ' Columns Struct region depend on.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkLinhaConfiguracoesSumarios As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkLinhaConfiguracoesSumarios.ColumnName = "PK_LinhaConfiguracoesSumarios"
            colvarPkLinhaConfiguracoesSumarios.DataType = DbType.Int32
            colvarPkLinhaConfiguracoesSumarios.MaxLength = 0
            ' The key is auto-incremented and not nullable, so the database supplies its value
            ' when a new record is inserted.
            colvarPkLinhaConfiguracoesSumarios.AutoIncrement = true
            colvarPkLinhaConfiguracoesSumarios.IsNullable = False
            colvarPkLinhaConfiguracoesSumarios.IsPrimaryKey = true
            colvarPkLinhaConfiguracoesSumarios.IsForeignKey = False
            colvarPkLinhaConfiguracoesSumarios.IsReadOnly = False
            
            schema.Columns.Add(colvarPkLinhaConfiguracoesSumarios)
            
            Dim colvarFkConfiguracao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkConfiguracao.ColumnName = "FK_Configuracao"
            colvarFkConfiguracao.DataType = DbType.Int32
            colvarFkConfiguracao.MaxLength = 0
            colvarFkConfiguracao.AutoIncrement = false
            ' This and the other nullable Int32 and DateTime columns are the ones given a
            ' companion HasValue property below.
            colvarFkConfiguracao.IsNullable = true
            colvarFkConfiguracao.IsPrimaryKey = false
            colvarFkConfiguracao.IsForeignKey = False
            colvarFkConfiguracao.IsReadOnly = False
            
            schema.Columns.Add(colvarFkConfiguracao)
            
            Dim colvarFkNivelDeEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkNivelDeEnsino.ColumnName = "FK_NivelDeEnsino"
            colvarFkNivelDeEnsino.DataType = DbType.Int32
            colvarFkNivelDeEnsino.MaxLength = 0
            colvarFkNivelDeEnsino.AutoIncrement = false
            colvarFkNivelDeEnsino.IsNullable = true
            colvarFkNivelDeEnsino.IsPrimaryKey = false
            colvarFkNivelDeEnsino.IsForeignKey = False
            colvarFkNivelDeEnsino.IsReadOnly = False
            
            schema.Columns.Add(colvarFkNivelDeEnsino)
            
            Dim colvarNumeroMaximoDiasParaFazerSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumeroMaximoDiasParaFazerSumario.ColumnName = "NumeroMaximoDiasParaFazerSumario"
            colvarNumeroMaximoDiasParaFazerSumario.DataType = DbType.Int32
            colvarNumeroMaximoDiasParaFazerSumario.MaxLength = 0
            colvarNumeroMaximoDiasParaFazerSumario.AutoIncrement = false
            colvarNumeroMaximoDiasParaFazerSumario.IsNullable = true
            colvarNumeroMaximoDiasParaFazerSumario.IsPrimaryKey = false
            colvarNumeroMaximoDiasParaFazerSumario.IsForeignKey = False
            colvarNumeroMaximoDiasParaFazerSumario.IsReadOnly = False
            
            schema.Columns.Add(colvarNumeroMaximoDiasParaFazerSumario)
            
            Dim colvarNumeroMaximoMinutosParaFazerSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumeroMaximoMinutosParaFazerSumario.ColumnName = "NumeroMaximoMinutosParaFazerSumario"
            colvarNumeroMaximoMinutosParaFazerSumario.DataType = DbType.Int32
            colvarNumeroMaximoMinutosParaFazerSumario.MaxLength = 0
            colvarNumeroMaximoMinutosParaFazerSumario.AutoIncrement = false
            colvarNumeroMaximoMinutosParaFazerSumario.IsNullable = true
            colvarNumeroMaximoMinutosParaFazerSumario.IsPrimaryKey = false
            colvarNumeroMaximoMinutosParaFazerSumario.IsForeignKey = False
            colvarNumeroMaximoMinutosParaFazerSumario.IsReadOnly = False
            
            schema.Columns.Add(colvarNumeroMaximoMinutosParaFazerSumario)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = false
            colvarCreatedOn.IsNullable = true
            colvarCreatedOn.IsPrimaryKey = false
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            
            schema.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            ' CreatedBy and ModifiedBy are AnsiString columns limited to 50 characters.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = false
            colvarCreatedBy.IsNullable = true
            colvarCreatedBy.IsPrimaryKey = false
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            
            schema.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = false
            colvarModifiedOn.IsNullable = true
            colvarModifiedOn.IsPrimaryKey = false
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            
            schema.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = false
            colvarModifiedBy.IsNullable = true
            colvarModifiedBy.IsPrimaryKey = false
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            
            schema.Columns.Add(colvarModifiedBy)
            
            ' BaseSchema is set before the provider registration, and the Schema property checks
            ' BaseSchema to decide whether to build the schema again.
            BaseSchema = schema
            'add this schema to the provider's schema collection
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("C_LinhaConfiguracoesSumarios",schema)
        End If
    End Sub
    ''' <summary>
    ''' Touches Schema, so building a query also triggers schema initialization.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    #End Region
    
    #Region "Props"
    
	  <XmlAttribute("Pk_LinhaConfiguracoesSumarios")> _
	  Public Property Pk_LinhaConfiguracoesSumarios As Integer
		Get
	      ' The key reads as 0 until the row has been saved or loaded.
	      Return GetColumnValue(Of Integer)(Columns.Pk_LinhaConfiguracoesSumarios)
		End Get
		Set
	      SetColumnValue(Columns.Pk_LinhaConfiguracoesSumarios, Value)
		End Set
	  End Property
	  
	  <XmlAttribute("Fk_Configuracao")> _
	  Public Property Fk_Configuracao As Integer
		Get
	      ' Returning Nothing from an Integer property yields 0, so a null FK_Configuracao and a
	      ' stored 0 read the same; use Fk_ConfiguracaoHasValue to tell them apart.
	      If GetColumnValue(Of Integer?)(Columns.Fk_Configuracao) Is Nothing Then
            Return Nothing
          Else
            Return GetColumnValue(Of Integer)(Columns.Fk_Configuracao)
          End If
		End Get
		Set
	      SetColumnValue(Columns.Fk_Configuracao, Value)
		End Set
	  End Property

      ''' <summary>
      ''' Not serialized to XML; it exists only to expose and control whether FK_Configuracao is
      ''' null.
      ''' </summary>
      <XmlIgnore()> _
      Public Property Fk_ConfiguracaoHasValue As Boolean 
        Get 
            Return GetColumnValue(Of Integer?)(Columns.Fk_Configuracao) isnot Nothing
        End Get 
        Set
            ' Setting False stores null. Setting True stores 0 only when the column is currently
            ' null, so an existing value such as 7 is left unchanged.
            Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Configuracao)
            If Not Value Then
               SetColumnValue(Columns.Fk_Configuracao, Nothing)
            ElseIf Value And Not current.HasValue Then
               SetColumnValue(Columns.Fk_Configuracao, 0)
            End If
        End Set
      End Property
	  
	  ''' <summary>
	  ''' Same null handling as Fk_Configuracao: a null column reads as 0.
	  ''' </summary>
	  <XmlAttribute("Fk_NivelDeEnsino")> _
	  Public Property Fk_NivelDeEnsino As Integer
		Get
	      If GetColumnValue(Of Integer?)(Columns.Fk_NivelDeEnsino) Is Nothing Then
            Return Nothing
          Else
            Return GetColumnValue(Of Integer)(Columns.Fk_NivelDeEnsino)
          End If
		End Get
		Set
	      SetColumnValue(Columns.Fk_NivelDeEnsino, Value)
		End Set
	  End Property

      <XmlIgnore()> _
      Public Property Fk_NivelDeEnsinoHasValue As Boolean 
        Get 
            Return GetColumnValue(Of Integer?)(Columns.Fk_NivelDeEnsino) isnot Nothing
        End Get 
        Set
            Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_NivelDeEnsino)
            If Not Value Then
               SetColumnValue(Columns.Fk_NivelDeEnsino, Nothing)
            ElseIf Value And Not current.HasValue Then
               SetColumnValue(Columns.Fk_NivelDeEnsino, 0)
            End If
        End Set
      End Property
	  
	  ''' <summary>
	  ''' A null column reads as 0; check NumeroMaximoDiasParaFazerSumarioHasValue to know whether a
	  ''' value was actually stored.
	  ''' </summary>
	  <XmlAttribute("NumeroMaximoDiasParaFazerSumario")> _
	  Public Property NumeroMaximoDiasParaFazerSumario As Integer
		Get
	      If GetColumnValue(Of Integer?)(Columns.NumeroMaximoDiasParaFazerSumario) Is Nothing Then
            Return Nothing
          Else
            Return GetColumnValue(Of Integer)(Columns.NumeroMaximoDiasParaFazerSumario)
          End If
		End Get
		Set
	      SetColumnValue(Columns.NumeroMaximoDiasParaFazerSumario, Value)
		End Set
	  End Property

      <XmlIgnore()> _
      Public Property NumeroMaximoDiasParaFazerSumarioHasValue As Boolean 
        Get 
            Return GetColumnValue(Of Integer?)(Columns.NumeroMaximoDiasParaFazerSumario) isnot Nothing
        End Get 
        Set
            Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroMaximoDiasParaFazerSumario)
            If Not Value Then
               SetColumnValue(Columns.NumeroMaximoDiasParaFazerSumario, Nothing)
            ElseIf Value And Not current.HasValue Then
               SetColumnValue(Columns.NumeroMaximoDiasParaFazerSumario, 0)
            End If
        End Set
      End Property
	  
	  ''' <summary>
	  ''' A null column reads as 0; check NumeroMaximoMinutosParaFazerSumarioHasValue to know
	  ''' whether a value was actually stored.
	  ''' </summary>
	  <XmlAttribute("NumeroMaximoMinutosParaFazerSumario")> _
	  Public Property NumeroMaximoMinutosParaFazerSumario As Integer
		Get
	      If GetColumnValue(Of Integer?)(Columns.NumeroMaximoMinutosParaFazerSumario) Is Nothing Then
            Return Nothing
          Else
            Return GetColumnValue(Of Integer)(Columns.NumeroMaximoMinutosParaFazerSumario)
          End If
		End Get
		Set
	      SetColumnValue(Columns.NumeroMaximoMinutosParaFazerSumario, Value)
		End Set
	  End Property

      <XmlIgnore()> _
      Public Property NumeroMaximoMinutosParaFazerSumarioHasValue As Boolean 
        Get 
            Return GetColumnValue(Of Integer?)(Columns.NumeroMaximoMinutosParaFazerSumario) isnot Nothing
        End Get 
        Set
            Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroMaximoMinutosParaFazerSumario)
            If Not Value Then
               SetColumnValue(Columns.NumeroMaximoMinutosParaFazerSumario, Nothing)
            ElseIf Value And Not current.HasValue Then
               SetColumnValue(Columns.NumeroMaximoMinutosParaFazerSumario, 0)
            End If
        End Set
      End Property
	  
	  ''' <summary>
	  ''' A null CreatedOn reads as 1 January 1900, so copying this value into another record stores
	  ''' that date rather than null.
	  ''' </summary>
	  <XmlAttribute("CreatedOn")> _
	  Public Property CreatedOn As DateTime
		Get
	      If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
            Return New DateTime(1900,1,1)
          Else
            Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
          End If
		End Get
		Set
	      SetColumnValue(Columns.CreatedOn, Value)
		End Set
	  End Property

      <XmlIgnore()> _
      Public Property CreatedOnHasValue As Boolean 
        Get 
            Return GetColumnValue(Of DateTime?)(Columns.CreatedOn) isnot Nothing
        End Get 
        Set
            ' Setting True on a null column stores 1 January 1900, the same date the getter shows
            ' for null, while setting False stores null.
            Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not Value Then
               SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf Value And Not current.HasValue Then
               SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
            End If
        End Set
      End Property
	  
	  ''' <summary>
	  ''' Returns the stored string directly, so a null column comes back as Nothing, unlike the
	  ''' DateTime properties.
	  ''' </summary>
	  <XmlAttribute("CreatedBy")> _
	  Public Property CreatedBy As String
		Get
	      Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set
	      SetColumnValue(Columns.CreatedBy, Value)
		End Set
	  End Property
	  
	  ''' <summary>
	  ''' As with CreatedOn, a null ModifiedOn reads as 1 January 1900.
	  ''' </summary>
	  <XmlAttribute("ModifiedOn")> _
	  Public Property ModifiedOn As DateTime
		Get
	      If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
            Return New DateTime(1900,1,1)
          Else
            Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
          End If
		End Get
		Set
	      SetColumnValue(Columns.ModifiedOn, Value)
		End Set
	  End Property

      ''' <summary>
      ''' Setting False stores null; setting True stores 1 January 1900 only when the column is
      ''' currently null.
      ''' </summary>
      <XmlIgnore()> _
      Public Property ModifiedOnHasValue As Boolean 
        Get 
            Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn) isnot Nothing
        End Get 
        Set
            Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not Value Then
               SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf Value And Not current.HasValue Then
               SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
            End If
        End Set
      End Property
	  
	  ''' <summary>
	  ''' A null column comes back as Nothing, as with CreatedBy.
	  ''' </summary>
	  <XmlAttribute("ModifiedBy")> _
	  Public Property ModifiedBy As String
		Get
	      Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set
	      SetColumnValue(Columns.ModifiedBy, Value)
		End Set
	  End Property
	  
      #End Region
              
    #Region "ForeignKey Properties"
    
    
    #End Region
    
    
    
    #Region "Array Helpers"
    
    #End Region
    
    
    #Region "Fetch By"
    
    #End Region
    
    
    
    #Region "Save/Update/Delete"

    
    ''' <summary>
    ''' Every nullable column is assigned a concrete value here, so a row inserted through this
    ''' method never has null foreign keys or limits; passing 0 stores 0.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Configuracao As Integer,varFk_NivelDeEnsino As Integer,varNumeroMaximoDiasParaFazerSumario As Integer,varNumeroMaximoMinutosParaFazerSumario As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
	    Dim item As New LinhaConfiguracoesSumario()
	    
		item.Fk_Configuracao = varFk_Configuracao
		
		item.Fk_NivelDeEnsino = varFk_NivelDeEnsino
		
		item.NumeroMaximoDiasParaFazerSumario = varNumeroMaximoDiasParaFazerSumario
		
		item.NumeroMaximoMinutosParaFazerSumario = varNumeroMaximoMinutosParaFazerSumario
		
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
	    ' Uses the web request's user name when one exists, otherwise the thread principal's, and
	    ' passes it as the user name for the save.
	    If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
    End Sub
    
    
    ''' <summary>
    ''' Builds a fresh record instead of loading the row, so every column is written from the
    ''' arguments, including CreatedOn and CreatedBy.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_LinhaConfiguracoesSumarios As Integer,varFk_Configuracao As Integer,varFk_NivelDeEnsino As Integer,varNumeroMaximoDiasParaFazerSumario As Integer,varNumeroMaximoMinutosParaFazerSumario As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
	    Dim item As New LinhaConfiguracoesSumario()
	    
		' The key chooses which row Save updates.
		item.Pk_LinhaConfiguracoesSumarios = varPk_LinhaConfiguracoesSumarios
        
		item.Fk_Configuracao = varFk_Configuracao
		
		item.Fk_NivelDeEnsino = varFk_NivelDeEnsino
		
		item.NumeroMaximoDiasParaFazerSumario = varNumeroMaximoDiasParaFazerSumario
		
		item.NumeroMaximoMinutosParaFazerSumario = varNumeroMaximoMinutosParaFazerSumario
		
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
	    ' Clearing IsNew makes Save update the row with this key rather than insert a new one.
	    item.IsNew = False
	    
	    If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
    End Sub
    
    #End Region
    
    
    
    
    #Region "Eager Load Helpers"

    #End Region
    
    
    #Region "Columns Struct"
    ''' <summary>
    ''' Each accessor below returns a column by its position in the schema, which must match the
    ''' order of the Columns.Add calls in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_LinhaConfiguracoesSumariosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_ConfiguracaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_NivelDeEnsinoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property NumeroMaximoDiasParaFazerSumarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property NumeroMaximoMinutosParaFazerSumarioColumn() As TableSchema.TableColumn
        Get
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
            Return Schema.Columns(8)
        End Get
    End Property
    
    #End Region
    #Region "Columns Struct"
	''' <summary>
	''' Holds the database column names used as keys by the property getters and setters; the
	''' spelling here must match the schema's ColumnName values.
	''' </summary>
	Public Structure Columns
		
		 ''' <summary>
		 ''' Visual Basic requires a structure to declare at least one instance member, which this
		 ''' field provides.
		 ''' </summary>
		 Dim x As Integer
		 Public Shared Pk_LinhaConfiguracoesSumarios As String = "PK_LinhaConfiguracoesSumarios"
		 Public Shared Fk_Configuracao As String = "FK_Configuracao"
		 Public Shared Fk_NivelDeEnsino As String = "FK_NivelDeEnsino"
		 Public Shared NumeroMaximoDiasParaFazerSumario As String = "NumeroMaximoDiasParaFazerSumario"
		 Public Shared NumeroMaximoMinutosParaFazerSumario As String = "NumeroMaximoMinutosParaFazerSumario"
		 Public Shared CreatedOn As String = "CreatedOn"
		 Public Shared CreatedBy As String = "CreatedBy"
		 Public Shared ModifiedOn As String = "ModifiedOn"
		 Public Shared ModifiedBy As String = "ModifiedBy"
		
	End Structure
    #End Region	
End Class
End Namespace
