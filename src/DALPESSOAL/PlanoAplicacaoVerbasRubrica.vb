' Wraps the dbo table PlanoAplicacaoVerbasRubricas as a SubSonic record class, with a list class
' that can prune loaded records in memory. The record builds its column schema once, on first use,
' and registers it with the SubSonicProviderGalmelioPessoal provider. Each instance property then
' reads and writes its column through the names in the Columns structure. Nullable number and date
' columns are exposed as plain values, returning 0 or 1 January 1900 when the column is null, and
' each has a HasValue partner that tells a real null apart from those values. Shared Insert and
' Update build a record from arguments and save it under the name of the current web or thread
' user.
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Namespace LorroTix.DALPESSOAL

''' <summary>
''' Strongly-typed collection for the PlanoAplicacaoVerbasRubrica class.
''' </summary>
<Serializable()> _
Public Class PlanoAplicacaoVerbasRubricaCollection
    Inherits ActiveList(Of PlanoAplicacaoVerbasRubrica, PlanoAplicacaoVerbasRubricaCollection)
        ''' <summary>
        ''' Removes, in place, every loaded item that fails any of the collection's Wheres
        ''' conditions, keeping an item only when it passes all of them (a logical AND). For
        ''' example, with two conditions, an item that fails the first is removed and the second is
        ''' never checked.
        ''' </summary>
        Public Function Filter() As PlanoAplicacaoVerbasRubricaCollection
            ' Walks from the last index down to 0 so that removing an item only shifts items
            ' already visited, and no item is skipped.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As PlanoAplicacaoVerbasRubrica = Me(i)
                ' Each condition is checked against the same item until one of them causes its
                ' removal.
                For Each Where As SubSonic.Where In Wheres
                    Dim remove As Boolean = False
                    ' Where.ColumnName is looked up as a public property name on the item,
                    ' ignoring case, so it must match a property of this class apart from case.
                    Dim pInfo As Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                        ' If the item has no property with the condition's column name,
                        ' GetProperty returns Nothing, so that name must exist on the class.
                        If (pInfo.CanRead) Then
                        Dim val = pInfo.GetValue(item, Nothing)
                     ' Only the Equals comparison can remove an item; a condition using any other
                     ' comparison leaves the item in place.
                     Select Case Where.Comparison
                                            Case Comparison.Equals
                                       ' Object.Equals compares the boxed property value with the
                                       ' parameter, so their types must match: Integer 5 against
                                       ' Long 5 is not equal. The nullable-backed getters return 0
                                       ' for a null column, so a condition of Fk_Rubrica equal to
                                       ' 0 keeps rows whose column is null.
                                       If (Not Object.Equals(val, Where.ParameterValue)) Then
                                            remove = True
                                        End If
                                        End Select
                    End If

                    ' After removing an item, the loop stops checking the remaining conditions,
                    ' because the item is no longer in the list and a second Remove would have
                    ' nothing to act on.
                    If (remove) Then
                        Me.Remove(item)
                        Exit For
                    End If

                Next
            Next
            ' Returns the same collection instance that was filtered, not a copy, so callers that
            ' hold the list see the removals.
            Return Me
        End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the PlanoAplicacaoVerbasRubricas table.
''' </summary>
<Serializable()> _
Public Class PlanoAplicacaoVerbasRubrica
    Inherits ActiveRecord(Of PlanoAplicacaoVerbasRubrica)
    
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Builds the schema first, because both the defaults and MarkNew work against it. It then
    ''' applies the column defaults and flags the record as new, so a later Save inserts a row.
    ''' </summary>
    Public Sub New()    
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' When useDatabaseDefaults is True, the record takes its defaults from ForceDefaults instead
    ''' of SetDefaults. When it is False, no defaults are applied at all before the record is marked
    ''' new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        if useDatabaseDefaults
            ForceDefaults()
        end if
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Loads an existing row by primary key, so the record is not marked new. Defaults are set
    ''' first and are then overwritten by any values the load finds.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads the row whose named column equals the given value. The column name must be one of the
    ''' database names listed in Columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Called at the start of every constructor and by Schema, so the schema exists before any
    ''' column is read or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
            
#End Region

#Region "Schema Accessor"
    ''' <summary>
    ''' Builds the schema lazily if BaseSchema has not been set yet, so shared callers such as
    ''' CreateQuery and the column accessors can use it before any instance exists.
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
    ''' The IsSchemaInitialized guard means the schema is built and registered at most once. Later
    ''' calls return without doing anything.
    ''' </summary>
    Private Shared Sub GetTableSchema()           
        If Not IsSchemaInitialized Then        
            'Schema declaration
            Dim schema As New TableSchema.Table("PlanoAplicacaoVerbasRubricas", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' Columns are added in a fixed order (PK, two FKs, Descricao, three Doubles, then the
            ' audit columns). The shared ...Column accessors depend on that order because they
            ' read columns by index 0 to 10.
            schema.Columns = new TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'Columns
            
            Dim colvarPkPlanoAplicacaoVerbasRubrica As New TableSchema.TableColumn(schema)
            colvarPkPlanoAplicacaoVerbasRubrica.ColumnName = "PK_PlanoAplicacaoVerbasRubrica"
            colvarPkPlanoAplicacaoVerbasRubrica.DataType = DbType.Int32
            colvarPkPlanoAplicacaoVerbasRubrica.MaxLength = 0
            ' The primary key is auto-increment, so the database assigns it on insert, and Insert
            ' never sets it.
            colvarPkPlanoAplicacaoVerbasRubrica.AutoIncrement = True
            colvarPkPlanoAplicacaoVerbasRubrica.IsNullable = False
            colvarPkPlanoAplicacaoVerbasRubrica.IsPrimaryKey = True
            colvarPkPlanoAplicacaoVerbasRubrica.IsForeignKey = False
            colvarPkPlanoAplicacaoVerbasRubrica.IsReadOnly = False
            
            schema.Columns.Add(colvarPkPlanoAplicacaoVerbasRubrica)
            
            Dim colvarFkPlanoAplicacaoVerbas As New TableSchema.TableColumn(schema)
            colvarFkPlanoAplicacaoVerbas.ColumnName = "FK_PlanoAplicacaoVerbas"
            colvarFkPlanoAplicacaoVerbas.DataType = DbType.Int32
            colvarFkPlanoAplicacaoVerbas.MaxLength = 0
            colvarFkPlanoAplicacaoVerbas.AutoIncrement = False
            ' Both foreign-key columns are nullable, which is why their properties read through
            ' Integer? and have HasValue partners.
            colvarFkPlanoAplicacaoVerbas.IsNullable = True
            colvarFkPlanoAplicacaoVerbas.IsPrimaryKey = False
            colvarFkPlanoAplicacaoVerbas.IsForeignKey = False
            colvarFkPlanoAplicacaoVerbas.IsReadOnly = False
            
            schema.Columns.Add(colvarFkPlanoAplicacaoVerbas)
            
            Dim colvarFkRubrica As New TableSchema.TableColumn(schema)
            colvarFkRubrica.ColumnName = "FK_Rubrica"
            colvarFkRubrica.DataType = DbType.Int32
            colvarFkRubrica.MaxLength = 0
            colvarFkRubrica.AutoIncrement = False
            colvarFkRubrica.IsNullable = True
            colvarFkRubrica.IsPrimaryKey = False
            colvarFkRubrica.IsForeignKey = False
            colvarFkRubrica.IsReadOnly = False
            
            schema.Columns.Add(colvarFkRubrica)
            
            Dim colvarDescricao As New TableSchema.TableColumn(schema)
            colvarDescricao.ColumnName = "Descricao"
            colvarDescricao.DataType = DbType.AnsiString
            ' Descricao is a non-Unicode string of at most 255 characters; CreatedBy and
            ' ModifiedBy below use the same limits.
            colvarDescricao.MaxLength = 255
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False
            
            schema.Columns.Add(colvarDescricao)
            
            
            Dim colvarRequisitadoAcumulado As New TableSchema.TableColumn(schema)
            colvarRequisitadoAcumulado.ColumnName = "RequisitadoAcumulado"
            ' The three amount columns are nullable Doubles; their properties return 0 when the
            ' column is null.
            colvarRequisitadoAcumulado.DataType = DbType.Double
            colvarRequisitadoAcumulado.MaxLength = 0
            colvarRequisitadoAcumulado.AutoIncrement = False
            colvarRequisitadoAcumulado.IsNullable = True
            colvarRequisitadoAcumulado.IsPrimaryKey = False
            colvarRequisitadoAcumulado.IsForeignKey = False
            colvarRequisitadoAcumulado.IsReadOnly = False
            
            schema.Columns.Add(colvarRequisitadoAcumulado)
            
            Dim colvarDispendidoAcumulado As New TableSchema.TableColumn(schema)
            colvarDispendidoAcumulado.ColumnName = "DispendidoAcumulado"
            colvarDispendidoAcumulado.DataType = DbType.Double
            colvarDispendidoAcumulado.MaxLength = 0
            colvarDispendidoAcumulado.AutoIncrement = False
            colvarDispendidoAcumulado.IsNullable = True
            colvarDispendidoAcumulado.IsPrimaryKey = False
            colvarDispendidoAcumulado.IsForeignKey = False
            colvarDispendidoAcumulado.IsReadOnly = False
            
            schema.Columns.Add(colvarDispendidoAcumulado)
            
            Dim colvarEncargosMes As New TableSchema.TableColumn(schema)
            colvarEncargosMes.ColumnName = "EncargosMes"
            colvarEncargosMes.DataType = DbType.Double
            colvarEncargosMes.MaxLength = 0
            colvarEncargosMes.AutoIncrement = False
            colvarEncargosMes.IsNullable = True
            colvarEncargosMes.IsPrimaryKey = False
            colvarEncargosMes.IsForeignKey = False
            colvarEncargosMes.IsReadOnly = False
            
            schema.Columns.Add(colvarEncargosMes)
            
            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' CreatedOn and ModifiedOn are nullable DateTime columns. Their getters return 1
            ' January 1900 when the column is null.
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
            colvarCreatedBy.MaxLength = 255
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
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            
            schema.Columns.Add(colvarModifiedBy)
            
            ' BaseSchema is assigned before the schema is registered with the provider, so Schema
            ' can return it from then on without building it again.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("PlanoAplicacaoVerbasRubricas",schema)
        End If
    End Sub
    
#End Region
    
#Region "Query Accessor"
	''' <summary>
	''' Returns a Query bound to this table's schema, which builds the schema first if needed.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region
    
#Region "Properties"
    
	<XmlAttribute("Pk_PlanoAplicacaoVerbasRubrica")> _
	Public Property Pk_PlanoAplicacaoVerbasRubrica() As Integer
		Get
			' The primary key is not nullable, so it is read directly as Integer with no null
			' handling.
			Return GetColumnValue(Of Integer)(Columns.Pk_PlanoAplicacaoVerbasRubrica)
		End Get
		Set(ByVal value as Integer)
			SetColumnValue(Columns.Pk_PlanoAplicacaoVerbasRubrica, Value)
		End Set
	End Property

	<XmlAttribute("Fk_PlanoAplicacaoVerbas")> _
	Public Property Fk_PlanoAplicacaoVerbas() as Integer
		Get
		    ' Reads the column as Integer? so that a null column can be detected. A null is
		    ' returned as 0, which means a caller cannot tell null from a stored 0 without
		    ' checking Fk_PlanoAplicacaoVerbasHasValue.
		    Dim currVal as Integer? = GetColumnValue(Of Integer?)(Columns.Fk_PlanoAplicacaoVerbas)
		    If Not currVal.HasValue then
		        Return 0
		    Else
		        Return currVal.Value
		    End If
		End Get
		Set(ByVal value as Integer)
			SetColumnValue(Columns.Fk_PlanoAplicacaoVerbas, Value)
		End Set
	End Property
		
    ''' <summary>
    ''' Excluded from XML serialization; it only reports or changes whether the column is null.
    ''' </summary>
    <XmlIgnore()> _
	Public Property Fk_PlanoAplicacaoVerbasHasValue() as Boolean
	    Get
	        If GetColumnValue(Of Integer?)(Columns.Fk_PlanoAplicacaoVerbas) is nothing Then
	            Return False
	        Else
                Return True
            End If
        End Get
        Set
            ' Setting False writes a null. Setting True writes 0 only when the column is null and
            ' otherwise leaves the value as it is. For example, with a stored value of 7, setting
            ' True keeps 7; with a null, setting True writes 0.
            dim currVal as Integer? = GetColumnValue(Of Integer?)(Columns.Fk_PlanoAplicacaoVerbas)
            if not value then
                SetColumnValue(Columns.Fk_PlanoAplicacaoVerbas, Nothing)
            elseif value and not currVal.HasValue then
                SetColumnValue(Columns.Fk_PlanoAplicacaoVerbas, 0)
            end if
        End Set
	End Property
	
	<XmlAttribute("Fk_Rubrica")> _
	Public Property Fk_Rubrica() as Integer
		Get
		    ' Same rule as Fk_PlanoAplicacaoVerbas: a null FK_Rubrica is returned as 0.
		    Dim currVal as Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Rubrica)
		    If Not currVal.HasValue then
		        Return 0
		    Else
		        Return currVal.Value
		    End If
		End Get
		Set(ByVal value as Integer)
			SetColumnValue(Columns.Fk_Rubrica, Value)
		End Set
	End Property
		
    <XmlIgnore()> _
	Public Property Fk_RubricaHasValue() as Boolean
	    Get
	        If GetColumnValue(Of Integer?)(Columns.Fk_Rubrica) is nothing Then
	            Return False
	        Else
                Return True
            End If
        End Get
        Set
            ' Setting False writes a null to FK_Rubrica. Setting True fills in 0 only if the
            ' column is currently null.
            dim currVal as Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Rubrica)
            if not value then
                SetColumnValue(Columns.Fk_Rubrica, Nothing)
            elseif value and not currVal.HasValue then
                SetColumnValue(Columns.Fk_Rubrica, 0)
            end if
        End Set
	End Property
	
	<XmlAttribute("Descricao")> _
	Public Property Descricao() As String
		Get
			' String columns need no HasValue partner, because a String property can carry a null
			' value directly.
			Return GetColumnValue(Of String)(Columns.Descricao)
		End Get
		Set(ByVal value as String)
			SetColumnValue(Columns.Descricao, Value)
		End Set
	End Property
	
	
	<XmlAttribute("RequisitadoAcumulado")> _
	Public Property RequisitadoAcumulado() as Double
		Get
		    ' A null amount is returned as 0.0. RequisitadoAcumuladoHasValue tells a null apart
		    ' from a real zero.
		    Dim currVal as Double? = GetColumnValue(Of double?)(Columns.RequisitadoAcumulado)
		    If Not currVal.HasValue then
		        Return 0
		    Else
		        Return currVal.Value
		    End If
		End Get
		Set(ByVal value as Double)
			SetColumnValue(Columns.RequisitadoAcumulado, Value)
		End Set
	End Property
		
    <XmlIgnore()> _
	Public Property RequisitadoAcumuladoHasValue() as boolean
	    Get
	        If GetColumnValue(Of double?)(Columns.RequisitadoAcumulado) is nothing Then
	            Return False
	        Else
                Return True
            End If
        End Get
        Set
            ' Setting True on a null column writes 0, which after a save stores a real zero in
            ' place of a null.
            dim currVal as double? = GetColumnValue(Of double?)(Columns.RequisitadoAcumulado)
            if not value then
                SetColumnValue(Columns.RequisitadoAcumulado, Nothing)
            elseif value and not currVal.HasValue then
                SetColumnValue(Columns.RequisitadoAcumulado, 0)
            end if
        End Set
	End Property
	
	<XmlAttribute("DispendidoAcumulado")> _
	Public Property DispendidoAcumulado() as Double
		Get
		    ' A null DispendidoAcumulado is returned as 0.0.
		    Dim currVal as Double? = GetColumnValue(Of double?)(Columns.DispendidoAcumulado)
		    If Not currVal.HasValue then
		        Return 0
		    Else
		        Return currVal.Value
		    End If
		End Get
		Set(ByVal value as Double)
			SetColumnValue(Columns.DispendidoAcumulado, Value)
		End Set
	End Property
		
    <XmlIgnore()> _
	Public Property DispendidoAcumuladoHasValue() as boolean
	    Get
	        If GetColumnValue(Of double?)(Columns.DispendidoAcumulado) is nothing Then
	            Return False
	        Else
                Return True
            End If
        End Get
        Set
            dim currVal as double? = GetColumnValue(Of double?)(Columns.DispendidoAcumulado)
            if not value then
                SetColumnValue(Columns.DispendidoAcumulado, Nothing)
            elseif value and not currVal.HasValue then
                SetColumnValue(Columns.DispendidoAcumulado, 0)
            end if
        End Set
	End Property
	
	<XmlAttribute("EncargosMes")> _
	Public Property EncargosMes() as Double
		Get
		    ' A null EncargosMes is returned as 0.0.
		    Dim currVal as Double? = GetColumnValue(Of double?)(Columns.EncargosMes)
		    If Not currVal.HasValue then
		        Return 0
		    Else
		        Return currVal.Value
		    End If
		End Get
		Set(ByVal value as Double)
			SetColumnValue(Columns.EncargosMes, Value)
		End Set
	End Property
		
    <XmlIgnore()> _
	Public Property EncargosMesHasValue() as boolean
	    Get
	        If GetColumnValue(Of double?)(Columns.EncargosMes) is nothing Then
	            Return False
	        Else
                Return True
            End If
        End Get
        Set
            dim currVal as double? = GetColumnValue(Of double?)(Columns.EncargosMes)
            if not value then
                SetColumnValue(Columns.EncargosMes, Nothing)
            elseif value and not currVal.HasValue then
                SetColumnValue(Columns.EncargosMes, 0)
            end if
        End Set
	End Property
	
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() as DateTime
		Get
		    Dim ret as DateTime
		    ' A null CreatedOn is returned as 1 January 1900 and not as DateTime.MinValue, so
		    ' callers should test CreatedOnHasValue and not compare against MinValue.
		    Dim currVal as DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
		    If Not currVal.HasValue then
		        ret = new DateTime(1900, 1, 1)
		    Else
		        ret = currVal.Value
		    End If
		    Return ret
		End Get
		Set(ByVal value as DateTime)
			SetColumnValue(Columns.CreatedOn, Value)
		End Set
	End Property
		
    <XmlIgnore()> _
	Public Property CreatedOnHasValue() as boolean
	    Get
	        If GetColumnValue(Of DateTime?)(Columns.CreatedOn) is nothing Then
	            Return False
	        Else
                Return True
            End If
        End Get
        Set
            ' Setting True on a null CreatedOn writes 1 January 1900, matching what the getter
            ' returns for null.
            dim currVal as DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            if not value then
                SetColumnValue(Columns.CreatedOn, Nothing)
            elseif value and not currVal.HasValue then
                SetColumnValue(Columns.CreatedOn, new DateTime(1900, 1, 1))
            end if
        End Set
	End Property
	
	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(ByVal value as String)
			SetColumnValue(Columns.CreatedBy, Value)
		End Set
	End Property
	
	
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn() as DateTime
		Get
		    Dim ret as DateTime
		    ' A null ModifiedOn is returned as 1 January 1900, the same way as CreatedOn.
		    Dim currVal as DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
		    If Not currVal.HasValue then
		        ret = new DateTime(1900, 1, 1)
		    Else
		        ret = currVal.Value
		    End If
		    Return ret
		End Get
		Set(ByVal value as DateTime)
			SetColumnValue(Columns.ModifiedOn, Value)
		End Set
	End Property
		
    <XmlIgnore()> _
	Public Property ModifiedOnHasValue() as boolean
	    Get
	        If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) is nothing Then
	            Return False
	        Else
                Return True
            End If
        End Get
        Set
            ' Setting True on a null ModifiedOn writes 1 January 1900; setting False writes a
            ' null.
            dim currVal as DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            if not value then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            elseif value and not currVal.HasValue then
                SetColumnValue(Columns.ModifiedOn, new DateTime(1900, 1, 1))
            end if
        End Set
	End Property
	
	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set(ByVal value as String)
			SetColumnValue(Columns.ModifiedBy, Value)
		End Set
	End Property
	
	
#End Region
        
#Region "Shared Insert"
    ''' <summary>
    ''' Creates and saves a new row from the arguments. Because every value goes through the
    ''' non-nullable setters, none of the numeric or date columns can be saved as null this way. For
    ''' example, passing 0 for varFk_Rubrica stores 0, not a null.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_PlanoAplicacaoVerbas as Integer,ByVal varFk_Rubrica as Integer,ByVal varDescricao as String,ByVal varRequisitadoAcumulado as Double,ByVal varDispendidoAcumulado as Double,ByVal varEncargosMes as Double,ByVal varCreatedOn as DateTime,ByVal varCreatedBy as String,ByVal varModifiedOn as DateTime,ByVal varModifiedBy as String)
        Dim item As New PlanoAplicacaoVerbasRubrica()
        
        item.Fk_PlanoAplicacaoVerbas = varFk_PlanoAplicacaoVerbas
        
        item.Fk_Rubrica = varFk_Rubrica
        
        item.Descricao = varDescricao
        
        item.RequisitadoAcumulado = varRequisitadoAcumulado
        
        item.DispendidoAcumulado = varDispendidoAcumulado
        
        item.EncargosMes = varEncargosMes
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
	    ' The user name passed to Save comes from the web request when one exists, and otherwise
	    ' from the current thread's principal.
	    If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
       Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub
    
#End Region

#Region "Shared Update"
    ''' <summary>
    ''' Writes every column of the row with the given primary key. Any argument left at its default,
    ''' for example 0 or a Nothing string, overwrites the stored value.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_PlanoAplicacaoVerbasRubrica as Integer,ByVal varFk_PlanoAplicacaoVerbas as Integer,ByVal varFk_Rubrica as Integer,ByVal varDescricao as String,ByVal varRequisitadoAcumulado as Double,ByVal varDispendidoAcumulado as Double,ByVal varEncargosMes as Double,ByVal varCreatedOn as DateTime,ByVal varCreatedBy as String,ByVal varModifiedOn as DateTime,ByVal varModifiedBy as String)
        ' A fresh instance is built here, not one loaded from the database, so none of the
        ' existing values are kept.
        Dim item As New PlanoAplicacaoVerbasRubrica()
        
		 item.Pk_PlanoAplicacaoVerbasRubrica = varPk_PlanoAplicacaoVerbasRubrica
		 
        
        item.Fk_PlanoAplicacaoVerbas = varFk_PlanoAplicacaoVerbas
        
        item.Fk_Rubrica = varFk_Rubrica
        
        item.Descricao = varDescricao
        
        item.RequisitadoAcumulado = varRequisitadoAcumulado
        
        item.DispendidoAcumulado = varDispendidoAcumulado
        
        item.EncargosMes = varEncargosMes
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        ' Clearing IsNew makes Save treat the record as an existing row keyed by
        ' varPk_PlanoAplicacaoVerbasRubrica, so it does not insert a new one.
        item.IsNew = false
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
       Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub
    
#End Region
    
#Region "Columns Struct"
    ''' <summary>
    ''' These accessors read columns by position in the order GetTableSchema adds them. Adding or
    ''' reordering columns there changes which column each index returns.
    ''' </summary>
    Public Shared ReadOnly Property Pk_PlanoAplicacaoVerbasRubricaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_PlanoAplicacaoVerbasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_RubricaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property RequisitadoAcumuladoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property DispendidoAcumuladoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property EncargosMesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
    ''' <summary>
    ''' Holds the database column names used by the instance properties and by LoadByParam. They
    ''' differ in case from the property names; for example, the column is
    ''' PK_PlanoAplicacaoVerbasRubrica and the property is Pk_PlanoAplicacaoVerbasRubrica.
    ''' </summary>
    Public Structure Columns
        
        Public Shared Pk_PlanoAplicacaoVerbasRubrica As String = "PK_PlanoAplicacaoVerbasRubrica"
        Public Shared Fk_PlanoAplicacaoVerbas As String = "FK_PlanoAplicacaoVerbas"
        Public Shared Fk_Rubrica As String = "FK_Rubrica"
        Public Shared Descricao As String = "Descricao"
        Public Shared RequisitadoAcumulado As String = "RequisitadoAcumulado"
        Public Shared DispendidoAcumulado As String = "DispendidoAcumulado"
        Public Shared EncargosMes As String = "EncargosMes"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public x As Integer
        
        
    End Structure
    
#End Region
    
End Class
End Namespace
