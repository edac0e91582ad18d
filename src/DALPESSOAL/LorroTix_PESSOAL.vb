' Maps the dbo table D_TipoCategoriaDocumento to a typed record class and supplies in-memory
' filtered list classes for it and for D_TransferenciaDocenteIGEFE items. The record builds its
' column schema once, lazily, through a shared accessor that also registers it with the
' SubSonicProviderFenneZa provider, so every constructor and query depends on that schema existing
' first. Typed properties read and write through the column names held in the Columns structure.
' Nullable flag and date columns are exposed as plain values plus companion HasValue switches.
' Shared Insert and Update helpers fill a fresh record from arguments and save it under the
' current user's name, taken from the web request when one exists or else from the thread
' principal.
Option Strict Off
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataProviders
Imports System.Data
Imports System.Data.Common
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Web

Namespace LorroTix.DALPESSOAL
	#Region "D_TipoCategoriaDocumentoCollection"
    <Serializable> _
	Public Partial Class D_TipoCategoriaDocumentoCollection
        Inherits ActiveList(Of D_TipoCategoriaDocumento, D_TipoCategoriaDocumentoCollection)
	  
        Public Sub New()
        
        End Sub
    
		''' <summary>
		''' Removes, in place, each item that fails an Equals condition in the inherited wheres list
		''' and returns this same collection instance. Each condition's column name is matched to a
		''' public instance property ignoring case, so "tipocategoria" reaches TipoCategoria.
		''' Conditions with any other comparison are evaluated but never remove an item.
		''' </summary>
		Public Function Filter() As D_TipoCategoriaDocumentoCollection
            ' Walks from the last index down to 0 so that removing the current item only shifts
            ' entries already visited. With three items, indexes 2, 1 and 0 are each checked once
            ' even if index 1 is removed.
            Dim i as Integer = Me.Count - 1
            
            Do While i >= 0 
                Dim item = Me(i)
				
                For Each col As Where In wheres
                    Dim remove As Boolean = False
                    Dim prop As System.Reflection.PropertyInfo = item.GetType.GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    
                    ' A write-only property is skipped, so its condition neither keeps nor removes
                    ' the item.
                    If Not prop.CanRead Then
                        Continue For
                    End If
                    
                    Dim val = prop.GetValue(item, Nothing)

                    Select Case col.Comparison
                      Case Comparison.Equals
                        ' Object.Equals compares boxed values by type and value and treats two
                        ' Nothing values as equal. A boxed Integer 5 does not equal a boxed Long
                        ' 5, so the parameter must have the property's exact type. Because Ativa
                        ' reads null as False, a condition Ativa = False also keeps rows whose
                        ' Ativa is null.
                        If Not Object.Equals(val, col.ParameterValue)Then
                            remove = True
                        End If
                    End Select
                    
                    If remove Then
                        ' The first failing condition removes the item and stops checking it, so
                        ' later conditions are not evaluated for that item; the outer index still
                        ' moves down by one.
                        Me.Remove(item)
                        Exit For
                    End If
                    
                Next 
                i = i - 1
            Loop       
            return me
            
        End function
	End Class 
	#End Region
	
    #Region "D_TipoCategoriaDocumento ActiveRecord"
    <Serializable> _
    Public Partial Class D_TipoCategoriaDocumento
        Inherits ActiveRecord(Of D_TipoCategoriaDocumento)
        #Region ".ctors and Default Settings"
        
        ''' <summary>
        ''' Builds a fresh row. The schema comes first because defaults and new-state marking work
        ''' against its columns. The base defaults follow, then MarkNew so that a later Save inserts
        ''' the row.
        ''' </summary>
        Public Sub New()
          SetSQLProps()
          InitSetDefaults()
          MarkNew()
        End Sub
        
		''' <summary>
		''' Skips SetDefaults. Database defaults are applied through ForceDefaults only when asked;
		''' otherwise the columns start without defaults. The record is still marked new.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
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
        ''' Loads an existing row by its primary key value after defaults are set, so the loaded
        ''' column values replace the defaults.
        ''' </summary>
        Public Sub New(keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub
    
        ''' <summary>
        ''' Loads the row whose named column equals the value; take the name from a Columns field so
        ''' it matches the schema.
        ''' </summary>
        Public Sub New(columnName As String, columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName,columnValue)
        End Sub
        
        
        
            
        #End Region
          
        #Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' Shared, lazily built table schema. The first access from any path, including CreateQuery
	    ''' and the typed column accessors, triggers GetTableSchema.
	    ''' </summary>
	    Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps
                End If
                Return BaseSchema
            End Get
        End Property
        
        

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
        
        
        ''' <summary>
        ''' Builds the schema only while IsSchemaInitialized is false, so the repeated calls from
        ''' every constructor do little work. Column order here matters: the typed column accessors
        ''' fetch columns by position 0 to 8, so inserting or reordering a column shifts them.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("D_TipoCategoriaDocumento", TableType.Table, DataService.GetInstance("SubSonicProviderFenneZa"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
                
                Dim colvarPkTipoCategoriaDocumento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkTipoCategoriaDocumento.ColumnName = "PK_TipoCategoriaDocumento"
                colvarPkTipoCategoriaDocumento.DataType = DbType.Int32
                colvarPkTipoCategoriaDocumento.MaxLength = 0
                ' Identity key: the database assigns the value, which is why Insert never sets it.
                colvarPkTipoCategoriaDocumento.AutoIncrement = True
                colvarPkTipoCategoriaDocumento.IsNullable = False
                colvarPkTipoCategoriaDocumento.IsPrimaryKey = True
                colvarPkTipoCategoriaDocumento.IsForeignKey = False
                colvarPkTipoCategoriaDocumento.IsReadOnly = False
                
                schema.Columns.Add(colvarPkTipoCategoriaDocumento)
                
                Dim colvarTipoCategoria As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTipoCategoria.ColumnName = "TipoCategoria"
                colvarTipoCategoria.DataType = DbType.AnsiString
                ' ANSI string length in characters: 120 for the category text, and 250 for each
                ' user name column below.
                colvarTipoCategoria.MaxLength = 120
                colvarTipoCategoria.AutoIncrement = False
                colvarTipoCategoria.IsNullable = True
                colvarTipoCategoria.IsPrimaryKey = False
                colvarTipoCategoria.IsForeignKey = False
                colvarTipoCategoria.IsReadOnly = False
                
                schema.Columns.Add(colvarTipoCategoria)
                
                Dim colvarAtiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAtiva.ColumnName = "Ativa"
                colvarAtiva.DataType = DbType.Boolean
                colvarAtiva.MaxLength = 0
                colvarAtiva.AutoIncrement = False
                ' Nullable in the database although the property exposes a plain Boolean;
                ' AtivaHasValue carries the null state.
                colvarAtiva.IsNullable = True
                colvarAtiva.IsPrimaryKey = False
                colvarAtiva.IsForeignKey = False
                colvarAtiva.IsReadOnly = False
                
                schema.Columns.Add(colvarAtiva)
                
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                
                schema.Columns.Add(colvarCreatedOn)
                
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                
                schema.Columns.Add(colvarCreatedBy)
                
                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                
                schema.Columns.Add(colvarModifiedOn)
                
                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                
                schema.Columns.Add(colvarModifiedBy)
                
                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                
                schema.Columns.Add(colvarDeletedOn)
                
                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                
                schema.Columns.Add(colvarDeletedBy)
                
                ' Assigned before provider registration; BaseSchema is what the Schema property
                ' returns from then on.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderFenneZa").AddSchema("D_TipoCategoriaDocumento",schema)
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a new query over this table on each call; reading Schema here guarantees the
        ''' schema is built.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
                
        #End Region
        
    	
        #Region "Props"
          
        ''' <summary>
        ''' The XML attribute and the property are spelled Pk_, while the database column is PK_.
        ''' The Columns field, not the property name, supplies the database name.
        ''' </summary>
        <XmlAttribute("Pk_TipoCategoriaDocumento")> _
        Public Property Pk_TipoCategoriaDocumento As Integer
	      Get
		      Return GetColumnValue(Of Integer)(Columns.Pk_TipoCategoriaDocumento)
          End Get
          Set
		      SetColumnValue(Columns.Pk_TipoCategoriaDocumento, Value)
            End Set
        End Property
		
		  
        <XmlAttribute("TipoCategoria")> _
        Public Property TipoCategoria As String
	      Get
		      ' Strings are returned as stored, with no substitute for missing values, unlike the
		      ' Boolean and DateTime properties.
		      Return GetColumnValue(Of String)(Columns.TipoCategoria)
          End Get
          Set
		      SetColumnValue(Columns.TipoCategoria, Value)
            End Set
        End Property
		
		  
        <XmlAttribute("Ativa")> _
        Public Property Ativa As Boolean
	      Get
               ' A null Ativa reads as False, so callers cannot tell null from false here; check
               ' AtivaHasValue for that.
               Dim currentValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Ativa)
               If currentValue Is Nothing Then
                   return false
                End If
			    
		      Return currentValue.Value
          End Get
          Set
		      SetColumnValue(Columns.Ativa, Value)
            End Set
        End Property
		
		<XmlIgnore()>
          Public Property AtivaHasValue As Boolean
              Get
                  If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Ativa) Is Nothing Then
                      Return False
                  Else
                      Return True
                  End If
              End Get
              Set(value As Boolean)
                  ' Setting False clears the column to null. Setting True on a null column stores
                  ' False. Setting True on a column that already has a value leaves it alone, so a
                  ' stored True stays True.
                  Dim isNothing As Boolean = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Ativa) Is Nothing
                  If Not value Then
                      SetColumnValue(Columns.Ativa, Nothing)
                  ElseIf value And isNothing Then
                      SetColumnValue(Columns.Ativa, False)
                  End If
              End Set
          End Property
        
		  
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As DateTime
	      Get
               ' A null date reads as 1 January 1900, a placeholder rather than a stored value;
               ' CreatedOnHasValue tells the two apart.
               Dim currentValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
               If currentValue Is Nothing Then
                   return new DateTime(1900, 1 ,1)
                End If
			    
		      Return currentValue.Value
          End Get
          Set
		      SetColumnValue(Columns.CreatedOn, Value)
            End Set
        End Property
		
		<XmlIgnore()>
          Public Property CreatedOnHasValue As Boolean
              Get
                  If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                      Return False
                  Else
                      Return True
                  End If
              End Get
              Set(value As Boolean)
                  ' Same rules as AtivaHasValue: False nulls the column, True fills a null with
                  ' the 1900 date, and True on a set date keeps it.
                  Dim isNothing As Boolean = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
                  If Not value Then
                      SetColumnValue(Columns.CreatedOn, Nothing)
                  ElseIf value And isNothing Then
                      SetColumnValue(Columns.CreatedOn, new DateTime(1900, 1, 1))
                  End If
              End Set
          End Property
        
		  
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
	      Get
		      Return GetColumnValue(Of String)(Columns.CreatedBy)
          End Get
          Set
		      SetColumnValue(Columns.CreatedBy, Value)
            End Set
        End Property
		
		  
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As DateTime
	      Get
               ' Uses the same 1900 placeholder for null as CreatedOn; ModifiedOnHasValue reports
               ' the real null state.
               Dim currentValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
               If currentValue Is Nothing Then
                   return new DateTime(1900, 1 ,1)
                End If
			    
		      Return currentValue.Value
          End Get
          Set
		      SetColumnValue(Columns.ModifiedOn, Value)
            End Set
        End Property
		
		<XmlIgnore()>
          Public Property ModifiedOnHasValue As Boolean
              Get
                  If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                      Return False
                  Else
                      Return True
                  End If
              End Get
              Set(value As Boolean)
                  Dim isNothing As Boolean = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
                  If Not value Then
                      SetColumnValue(Columns.ModifiedOn, Nothing)
                  ElseIf value And isNothing Then
                      SetColumnValue(Columns.ModifiedOn, new DateTime(1900, 1, 1))
                  End If
              End Set
          End Property
        
		  
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String
	      Get
		      Return GetColumnValue(Of String)(Columns.ModifiedBy)
          End Get
          Set
		      SetColumnValue(Columns.ModifiedBy, Value)
            End Set
        End Property
		
		  
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn As DateTime
	      Get
               ' Uses the same 1900 placeholder for null as CreatedOn; DeletedOnHasValue reports
               ' the real null state.
               Dim currentValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
               If currentValue Is Nothing Then
                   return new DateTime(1900, 1 ,1)
                End If
			    
		      Return currentValue.Value
          End Get
          Set
		      SetColumnValue(Columns.DeletedOn, Value)
            End Set
        End Property
		
		<XmlIgnore()>
          Public Property DeletedOnHasValue As Boolean
              Get
                  If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
                      Return False
                  Else
                      Return True
                  End If
              End Get
              Set(value As Boolean)
                  Dim isNothing As Boolean = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing
                  If Not value Then
                      SetColumnValue(Columns.DeletedOn, Nothing)
                  ElseIf value And isNothing Then
                      SetColumnValue(Columns.DeletedOn, new DateTime(1900, 1, 1))
                  End If
              End Set
          End Property
        
		  
        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy As String
	      Get
		      Return GetColumnValue(Of String)(Columns.DeletedBy)
          End Get
          Set
		      SetColumnValue(Columns.DeletedBy, Value)
            End Set
        End Property
		
		
        #End Region
		
	#Region "Shared Insert"		
	    ''' <summary>
	    ''' Creates and saves a new row from every non-key column, leaving the identity key to the
	    ''' database. The Boolean and DateTime arguments are not nullable, so this helper always
	    ''' writes values and cannot store nulls in those columns. A caller who passes 1 January
	    ''' 1900 stores it as a real date.
	    ''' </summary>
	    Public Shared Sub Insert( varTipoCategoria As String,varAtiva As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
		    Dim item As New D_TipoCategoriaDocumento()
		    
		        item.TipoCategoria = varTipoCategoria
	        
		        item.Ativa = varAtiva
	        
		        item.CreatedOn = varCreatedOn
	        
		        item.CreatedBy = varCreatedBy
	        
		        item.ModifiedOn = varModifiedOn
	        
		        item.ModifiedBy = varModifiedBy
	        
		        item.DeletedOn = varDeletedOn
	        
		        item.DeletedBy = varDeletedBy
	        
	    ' Save the User name. Works best in Forms Authentication
		    If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
	    End Sub
	#End Region
	
		
	#Region "Shared Update"
	    ''' <summary>
	    ''' Overwrites every column of the row with the given key, including the created and deleted
	    ''' columns. Callers must therefore pass the current values of any fields they mean to keep,
	    ''' since no existing row is loaded first.
	    ''' </summary>
	    Public Shared Sub Update( varPk_TipoCategoriaDocumento As Integer,varTipoCategoria As String,varAtiva As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
		    Dim item As New D_TipoCategoriaDocumento()
		    
			    item.Pk_TipoCategoriaDocumento = varPk_TipoCategoriaDocumento
	        
			    item.TipoCategoria = varTipoCategoria
	        
			    item.Ativa = varAtiva
	        
			    item.CreatedOn = varCreatedOn
	        
			    item.CreatedBy = varCreatedBy
	        
			    item.ModifiedOn = varModifiedOn
	        
			    item.ModifiedBy = varModifiedBy
	        
			    item.DeletedOn = varDeletedOn
	        
			    item.DeletedBy = varDeletedBy
	        
	        ' Marks the newly built record as existing so that Save updates the row by key instead
	        ' of inserting a copy.
	        item.IsNew = False
	       	        
        ' Save the User name. Works best in Forms Authentication
		    If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
	    End Sub
	#End Region
	
        #Region "Typed Columns"
        ''' <summary>
        ''' Each typed accessor indexes Schema.Columns by position, matching the order in which
        ''' GetTableSchema adds the columns.
        ''' </summary>
        Public Shared ReadOnly Property Pk_TipoCategoriaDocumentoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property TipoCategoriaColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property AtivaColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        Public Shared ReadOnly Property DeletedOnColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        Public Shared ReadOnly Property DeletedByColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        #End Region
		
        #Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names used by every property getter and setter. Change a name
        ''' here and in the schema together.
        ''' </summary>
        Public Structure Columns
            
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, which this field
            ''' provides; it carries no data.
            ''' </summary>
            Dim x as Integer
        
            ''' <summary>
            ''' The database spelling PK_ differs from the property name Pk_; lookups through this
            ''' field use the database form.
            ''' </summary>
            Public Shared Pk_TipoCategoriaDocumento As String = "PK_TipoCategoriaDocumento"
            Public Shared TipoCategoria As String = "TipoCategoria"
            Public Shared Ativa As String = "Ativa"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
            
        End Structure
        #End Region
	
    End Class
    #End Region
    
    #Region "D_TransferenciaDocenteIGEFECollection"
<Serializable> _
	Public Partial Class D_TransferenciaDocenteIGEFECollection
        Inherits ActiveList(Of D_TransferenciaDocenteIGEFE, D_TransferenciaDocenteIGEFECollection)
	   
        
        Public Sub New()
        
        End Sub
    
		''' <summary>
		''' Same in-place filter as the category collection: a backward walk, a case-insensitive
		''' property match, removal on the first failed Equals condition, and the same instance
		''' returned.
		''' </summary>
		Public Function Filter() As D_TransferenciaDocenteIGEFECollection
            Dim i as Integer = Me.Count - 1
            
            ' Counting down keeps unvisited indexes stable when Remove shifts later items; an
            ' empty collection starts at -1 and skips the loop.
            Do While i >= 0 
                Dim item = Me(i)
				
                For Each col As Where In wheres
                    Dim remove As Boolean = False
                    Dim prop As System.Reflection.PropertyInfo = item.GetType.GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    
                    If Not prop.CanRead Then
                        Continue For
                    End If
                    
                    Dim val = prop.GetValue(item, Nothing)

                    Select Case col.Comparison
                      Case Comparison.Equals
                        If Not Object.Equals(val, col.ParameterValue)Then
                            remove = True
                        End If
                    End Select
                    
                    If remove Then
                        Me.Remove(item)
                        Exit For
                    End If
                    
                Next 
                i = i - 1
            Loop       
            return me
            
        End function
	End Class 
    #End Region
End Namespace
