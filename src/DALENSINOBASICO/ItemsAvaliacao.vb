' Maps the CA_ItemsAvaliacao table onto SubSonic active records, with a list type that can filter
' loaded rows in memory. Every constructor and the Schema property go through SetSQLProps, which
' builds the column schema once, stores it in BaseSchema and registers it with the
' "SubSonicProviderEnsinoBasico" provider before any column is read or written. Typed properties
' read and write column values by the names in the Columns structure. Nullable columns come back
' as plain values with a fallback, and each has a companion HasValue property that tells a real
' null apart. The shared Insert and Update methods fill a record from arguments and save it under
' the current user's name.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Reflection

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
    ''' Collection class for the ItemsAvaliacao active record.
    ''' </summary>
    <Serializable()> _
  Public Class ItemsAvaliacaoCollection
        Inherits ActiveList(Of ItemsAvaliacao, ItemsAvaliacaoCollection)
        Public Sub New()
        End Sub
		
		''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>ItemsAvaliacaoCollection</returns>
		Public Function Filter() As ItemsAvaliacaoCollection
            ' Walks the list from the end so that removing the current item does not shift the
            ' indexes still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ItemsAvaliacao = Me(i)
                ' Each stored where is tested in turn. Only Equals comparisons can remove an item,
                ' so any other comparison type leaves it in place.
                For Each currentWhere As Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    ' GetProperty without binding flags matches the column name case-sensitively
                    ' against the record's public properties.
                    Dim prop As PropertyInfo = item.GetType().GetProperty(currentWhere.ColumnName)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        Select Case currentWhere.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares the boxed values, so both the value and
                                ' its runtime type must agree. For example, a Fk_Avaliacao of 5
                                ' against a parameter of 5 as Integer is kept.
                                If Not Object.Equals(val, currentWhere.ParameterValue) Then
                                    shouldRemove = True
                                End If
                        End Select
                    End If
                    If shouldRemove Then
                        ' Exit For stops testing further wheres once the item is gone, so an item
                        ' survives only if every Equals where matches.
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns the same list instance, now changed in place, not a filtered copy.
            Return Me
        End Function
    End Class
	''' <summary>
	''' This is an ActiveRecord class which wraps the CA_ItemsAvaliacao table.
	''' </summary>
	<Serializable()> _
	Public Class ItemsAvaliacao
        Inherits ActiveRecord(Of ItemsAvaliacao)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Ensures the schema exists, applies SetDefaults and marks the record as new, so a later
		''' Save inserts a row.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
        ''' <summary>
        ''' Applies ForceDefaults only when useDatabaseDefaults is True. When it is False, no
        ''' defaults are applied at all, unlike the parameterless constructor.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
			MarkNew()
        End Sub
        
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by primary key after defaults are set. The loaded values replace
		''' those defaults, and the record is not marked new.
		''' </summary>
		Public Sub New(keyID As Object)
			Me.SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
			 
		''' <summary>
		''' Loads the row whose columnName equals columnValue, following the same setup order as the
		''' key constructor.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			Me.SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
        ''' <summary>
        ''' Shared, so both the constructors and the Schema property can trigger schema setup
        ''' without an instance.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
        
		#End Region
		
		#Region "Schema and Query Accessor"	
		Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Builds the schema lazily on first access, so callers such as CreateQuery and the
                ' typed column properties never see a null schema.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property
		
		Private Shared Sub GetTableSchema()			
			' The guard builds and registers the schema only once, so repeated constructor calls
			' do not re-add the table to the provider.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("CA_ItemsAvaliacao", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_ItemAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_ItemAvaliacao.ColumnName = "Pk_ItemAvaliacao"
				colvarPk_ItemAvaliacao.DataType = DbType.Int32
				colvarPk_ItemAvaliacao.MaxLength = 0
				' The key is an auto-increment identity, which is why Insert never assigns
				' Pk_ItemAvaliacao.
				colvarPk_ItemAvaliacao.AutoIncrement = True
				colvarPk_ItemAvaliacao.IsNullable = False
				colvarPk_ItemAvaliacao.IsPrimaryKey = True
				colvarPk_ItemAvaliacao.IsForeignKey = False
				colvarPk_ItemAvaliacao.IsReadOnly = False
				
				' The order of the Add calls fixes the indexes 0 to 9 that the typed column
				' properties below rely on.
				schema.Columns.Add(colvarPk_ItemAvaliacao)
				
				Dim colvarFk_Avaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_Avaliacao.ColumnName = "Fk_Avaliacao"
				colvarFk_Avaliacao.DataType = DbType.Int32
				colvarFk_Avaliacao.MaxLength = 0
				colvarFk_Avaliacao.AutoIncrement = False
				colvarFk_Avaliacao.IsNullable = True
				colvarFk_Avaliacao.IsPrimaryKey = False
				colvarFk_Avaliacao.IsForeignKey = False
				colvarFk_Avaliacao.IsReadOnly = False
				
				schema.Columns.Add(colvarFk_Avaliacao)
				
				Dim colvarSigla As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarSigla.ColumnName = "Sigla"
				colvarSigla.DataType = DbType.AnsiString
				' MaxLength 50 on this AnsiString column is the size the provider uses for the
				' parameter.
				colvarSigla.MaxLength = 50
				colvarSigla.AutoIncrement = False
				colvarSigla.IsNullable = True
				colvarSigla.IsPrimaryKey = False
				colvarSigla.IsForeignKey = False
				colvarSigla.IsReadOnly = False
				
				schema.Columns.Add(colvarSigla)
				
				Dim colvarTexto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTexto.ColumnName = "Texto"
				colvarTexto.DataType = DbType.AnsiString
				' Texto allows up to 2000 characters, far longer than the 50 used by the other
				' text columns.
				colvarTexto.MaxLength = 2000
				colvarTexto.AutoIncrement = False
				colvarTexto.IsNullable = True
				colvarTexto.IsPrimaryKey = False
				colvarTexto.IsForeignKey = False
				colvarTexto.IsReadOnly = False
				
				schema.Columns.Add(colvarTexto)
				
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
				colvarCreatedBy.MaxLength = 50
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
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
				schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarMostrarNaPauta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarMostrarNaPauta.ColumnName = "MostrarNaPauta"
				colvarMostrarNaPauta.DataType = DbType.Boolean
				colvarMostrarNaPauta.MaxLength = 0
				colvarMostrarNaPauta.AutoIncrement = False
				colvarMostrarNaPauta.IsNullable = True
				colvarMostrarNaPauta.IsPrimaryKey = False
				colvarMostrarNaPauta.IsForeignKey = False
				colvarMostrarNaPauta.IsReadOnly = False
				
				schema.Columns.Add(colvarMostrarNaPauta)
				
				Dim colvarSubAvaliacaoDefault As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarSubAvaliacaoDefault.ColumnName = "SubAvaliacaoDefault"
				colvarSubAvaliacaoDefault.DataType = DbType.Boolean
				colvarSubAvaliacaoDefault.MaxLength = 0
				colvarSubAvaliacaoDefault.AutoIncrement = False
				colvarSubAvaliacaoDefault.IsNullable = True
				colvarSubAvaliacaoDefault.IsPrimaryKey = False
				colvarSubAvaliacaoDefault.IsForeignKey = False
				colvarSubAvaliacaoDefault.IsReadOnly = False
				
				schema.Columns.Add(colvarSubAvaliacaoDefault)
				
				' BaseSchema is set before registration, so the Schema property returns this table
				' from now on.
				BaseSchema = schema
				' Registers the table under its name with the same provider that was passed to the
				' Table constructor.
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_ItemsAvaliacao",schema)
			End If
		End Sub
		
		Public Shared Function CreateQuery() As Query
            ' Each call returns a new Query bound to the shared schema, so no query state is
            ' shared between callers.
            Return New Query(Schema)
        End Function
		
		#End Region	
			
		#Region "Props"
		  <XmlAttribute("Pk_ItemAvaliacao")> _
		Public Property Pk_ItemAvaliacao() As Integer
			Get
				' The key is declared non-nullable, so it is read directly as Integer with no
				' fallback.
				Return GetColumnValue(Of Integer)(Columns.Pk_ItemAvaliacao)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_ItemAvaliacao, value)
			End Set
		End Property
		  <XmlAttribute("Fk_Avaliacao")> _
		Public Property Fk_Avaliacao() As Integer
			Get
				' Reads the column as nullable and returns 0 when it is null, so a caller cannot
				' tell null from 0 without Fk_AvaliacaoHasValue.
				Dim ret As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_Avaliacao)
				If Not ret.HasValue Then
					Return 0
				End If
				Return ret.Value
			End Get
			Set(value As Integer)
				' Always stores a value. Clearing the column to null goes through
				' Fk_AvaliacaoHasValue instead.
				SetColumnValue(Columns.Fk_Avaliacao, value)
			End Set
		End Property
		<XmlIgnore> _
		Public Property [Fk_AvaliacaoHasValue]() As Boolean
		    Get
		        ' True only when the stored value is not null, whatever that value is.
		        Return Not GetColumnValue(Of Int32?)(Columns.Fk_Avaliacao) Is Nothing
		    End Get
		    Set(HasValue As Boolean)
		        Dim ret As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_Avaliacao)
                ' Setting False writes null. Setting True on a null column writes 0. Setting True
                ' on a column that already holds a value, for example 7, leaves the 7 untouched.
                If Not HasValue Then
                     SetColumnValue(Columns.Fk_Avaliacao, Nothing)
				ElseIf HasValue And Not ret.HasValue then
				     SetColumnValue(Columns.Fk_Avaliacao, 0)
			     End If
		    End Set
		End Property
		  <XmlAttribute("Sigla")> _
		Public Property Sigla() As String
			Get
				' Text columns have no fallback and can return Nothing when the column is null.
				Return GetColumnValue(Of String)(Columns.Sigla)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Sigla, value)
			End Set
		End Property
		
		
		  <XmlAttribute("Texto")> _
		Public Property Texto() As String
			Get
				Return GetColumnValue(Of String)(Columns.Texto)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Texto, value)
			End Set
		End Property
		
		
		  <XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' A null date comes back as a fixed 1900 value. Reading a null and writing it back
				' unchanged therefore stores that 1900 value instead of null.
				Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not ret.HasValue Then
					Return New DateTime(1900, 1, 1)
				End If
				Return ret.Value
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		<XmlIgnore> _
		Public Property [CreatedOnHasValue]() As Boolean
		    Get
		        ' Checks the raw nullable value, since the CreatedOn getter hides null behind its
		        ' fallback.
		        Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
		    End Get
		    Set(HasValue As Boolean)
		        Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not HasValue Then
                     SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf HasValue And Not ret.HasValue then
				     ' Restores presence with the same 1900 value the getter uses for null, so
				     ' both views agree until a real date is set.
				     SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			     End If
		    End Set
		End Property
		  <XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		
		  <XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not ret.HasValue Then
					Return New DateTime(1900, 1, 1)
				End If
				Return ret.Value
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		<XmlIgnore> _
		Public Property [ModifiedOnHasValue]() As Boolean
		    Get
		        ' Works like CreatedOnHasValue, reading the raw ModifiedOn column.
		        Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
		    End Get
		    Set(HasValue As Boolean)
		        Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not HasValue Then
                     SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf HasValue And Not ret.HasValue then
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
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		
		  <XmlAttribute("MostrarNaPauta")> _
		Public Property MostrarNaPauta() As Boolean
			Get
				' A null flag reads as False, so only MostrarNaPautaHasValue tells an unset flag
				' from an explicit False.
				Dim ret As Boolean? = GetColumnValue(Of Boolean?)(Columns.MostrarNaPauta)
				If Not ret.HasValue Then
					Return False
				End If
				Return ret.Value
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.MostrarNaPauta, value)
			End Set
		End Property
		<XmlIgnore> _
		Public Property [MostrarNaPautaHasValue]() As Boolean
		    Get
		        Return Not GetColumnValue(Of Boolean?)(Columns.MostrarNaPauta) Is Nothing
		    End Get
		    Set(HasValue As Boolean)
		        Dim ret As Boolean? = GetColumnValue(Of Boolean?)(Columns.MostrarNaPauta)
                If Not HasValue Then
                     SetColumnValue(Columns.MostrarNaPauta, Nothing)
				ElseIf HasValue And Not ret.HasValue then
				     ' Setting presence on a null flag stores False, which matches what the getter
				     ' already reported.
				     SetColumnValue(Columns.MostrarNaPauta, False)
			     End If
		    End Set
		End Property
		  <XmlAttribute("SubAvaliacaoDefault")> _
		Public Property SubAvaliacaoDefault() As Boolean
			Get
				Dim ret As Boolean? = GetColumnValue(Of Boolean?)(Columns.SubAvaliacaoDefault)
				If Not ret.HasValue Then
					Return False
				End If
				Return ret.Value
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.SubAvaliacaoDefault, value)
			End Set
		End Property
		<XmlIgnore> _
		Public Property [SubAvaliacaoDefaultHasValue]() As Boolean
		    Get
		        ' Works like the other HasValue getters, testing the raw SubAvaliacaoDefault
		        ' column for null.
		        Return Not GetColumnValue(Of Boolean?)(Columns.SubAvaliacaoDefault) Is Nothing
		    End Get
		    Set(HasValue As Boolean)
		        Dim ret As Boolean? = GetColumnValue(Of Boolean?)(Columns.SubAvaliacaoDefault)
                If Not HasValue Then
                     SetColumnValue(Columns.SubAvaliacaoDefault, Nothing)
				ElseIf HasValue And Not ret.HasValue then
				     SetColumnValue(Columns.SubAvaliacaoDefault, False)
			     End If
		    End Set
		End Property
		
		#End Region
		
		
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the column names used as keys by GetColumnValue and SetColumnValue. They must
		''' match the ColumnName values set in GetTableSchema.
		''' </summary>
		Public Structure Columns
		    
			 ''' <summary>
			 ''' A Visual Basic structure must declare at least one instance member, and shared
			 ''' fields alone do not count.
			 ''' </summary>
			 Dim x As Integer
			Public Shared Pk_ItemAvaliacao As String = "Pk_ItemAvaliacao"
			Public Shared Fk_Avaliacao As String = "Fk_Avaliacao"
			Public Shared Sigla As String = "Sigla"
			Public Shared Texto As String = "Texto"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared MostrarNaPauta As String = "MostrarNaPauta"
			Public Shared SubAvaliacaoDefault As String = "SubAvaliacaoDefault"
		End Structure
		
		#End Region

	#Region "Typed Columns"

		Public Shared ReadOnly Property Pk_ItemAvaliacaoColumn As TableSchema.TableColumn
            Get
                ' Index 0 depends on Pk_ItemAvaliacao being added first in GetTableSchema. Reading
                ' Schema also triggers lazy setup.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AvaliacaoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property SiglaColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property TextoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property MostrarNaPautaColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property SubAvaliacaoDefaultColumn As TableSchema.TableColumn
            Get
                ' Index 9 is the last column added, so reordering the Add calls would silently
                ' change what each of these properties returns.
                Return Schema.Columns(9)
            End Get
        End Property

#End Region
#Region "Shared Methods"
      ''' <summary>
      ''' Every nullable column is written with the argument's value, so Insert cannot store null.
      ''' For example, passing Fk_Avaliacao 0 stores 0.
      ''' </summary>
      Public Shared Sub Insert(varFk_Avaliacao As Integer,varSigla As String,varTexto As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varMostrarNaPauta As Boolean,varSubAvaliacaoDefault As Boolean)
	        Dim item As New ItemsAvaliacao()
	        	item.Fk_Avaliacao = varFk_Avaliacao
		item.Sigla = varSigla
		item.Texto = varTexto
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		item.MostrarNaPauta = varMostrarNaPauta
		item.SubAvaliacaoDefault = varSubAvaliacaoDefault
		
	        ' Inside a web request the saving user is the request's identity name. Outside one,
	        ' such as a service or test, the thread principal's name is used.
	        If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If	        
	    End Sub
	    
	    ''' <summary>
	    ''' Builds a detached record from the arguments and saves it as an update keyed by
	    ''' varPk_ItemAvaliacao. Every column is overwritten, including the Created ones.
	    ''' </summary>
	    Public Shared Sub Update(varPk_ItemAvaliacao As Integer,varFk_Avaliacao As Integer,varSigla As String,varTexto As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varMostrarNaPauta As Boolean,varSubAvaliacaoDefault As Boolean)
		    Dim item As New ItemsAvaliacao()
				item.Pk_ItemAvaliacao = varPk_ItemAvaliacao
				item.Fk_Avaliacao = varFk_Avaliacao
				item.Sigla = varSigla
				item.Texto = varTexto
				item.CreatedOn = varCreatedOn
				item.CreatedBy = varCreatedBy
				item.ModifiedOn = varModifiedOn
				item.ModifiedBy = varModifiedBy
				item.MostrarNaPauta = varMostrarNaPauta
				item.SubAvaliacaoDefault = varSubAvaliacaoDefault
				' Without clearing IsNew, which the parameterless constructor set through MarkNew,
				' Save would insert a new row instead of updating the existing one.
				item.IsNew = False
				
			' The user name comes from the same source as in Insert, so both methods stamp records
			' the same way.
			If System.Web.HttpContext.Current IsNot Nothing Then
			    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If	        
	    End Sub
	    
	#End Region	
	End Class
End Namespace
