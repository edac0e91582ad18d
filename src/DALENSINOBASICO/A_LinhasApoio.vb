' Maps the dbo.A_LinhasApoio table of the SubSonicProviderEnsinoBasico provider onto SubSonic
' active records: LinhasApoio holds one row, and LinhasApoioCollection holds a list of them that
' can be pruned in memory. GetTableSchema builds the table schema once, lazily. Every instance,
' the typed column accessors and CreateQuery share that one schema, reaching it through
' SetSQLProps or the Schema property. Properties read and write their columns through the base
' class's column store, and nullable integer and date columns show nulls as 0 or 1 Jan 1900
' alongside a HasValue flag. Insert and Update build a record from flat arguments and save it
' under the current user's name.
Imports SubSonic
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Collection class for the A_LinhasApoio table.
	''' </summary>
	<Serializable()> _
	Public Class LinhasApoioCollection
		Inherits ActiveList(Of LinhasApoio, LinhasApoioCollection)
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Removes, in place, every loaded item that fails an equality condition in the list's
        ''' where conditions. Example: items whose Estado is "A" and "B", with the condition Estado
        ''' = "A", leave only the "A" item.
        ''' </summary>
        Public Function Filter() As LinhasApoioCollection
            ' Walks from the last index down, so removing an item never shifts an index that has
            ' not been visited yet.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As LinhasApoio = Me(i)
                ' wheres holds the conditions inherited from the base list. If it is empty, no
                ' item is removed.
                For Each col As SubSonic.Where In wheres
                    Dim remove As Boolean = False
                    ' IgnoreCase lets a condition named after the table column, such as
                    ' "PK_LinhasApoio", find the property Pk_LinhasApoio, whose spelling differs
                    ' only in case.
                    Dim propertyInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance)
                    If propertyInfo.CanRead Then
                        Dim value As Object = propertyInfo.GetValue(item, Nothing)
                        ' Only Comparison.Equals can mark an item for removal. An item is kept
                        ' under any other comparison type.
                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares the boxed values, so the parameter's type
                                ' must match the property's type. For example, an Integer 5 and a
                                ' Long 5 are not equal, and the item would be dropped.
                                If Not Object.Equals(value, col.ParameterValue) Then
                                    remove = True
                                End If

                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' Leaves the condition loop once the item is gone, so it is not removed a
                        ' second time by a later condition.
                        Exit For
                    End If
                Next
            Next
            ' Returns the same collection it pruned, not a copy, so calls can be chained.
            Return Me
        End Function

	End Class
	''' <summary>
	''' This is an ActiveRecord class which wraps the A_LinhasApoio table.
	''' </summary>
	<Serializable()> _
	Public Class LinhasApoio
		Inherits ActiveRecord(Of LinhasApoio)
#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates a new, unsaved row with the class's default values. The schema is loaded first,
		''' because setting defaults needs the column list.
		''' </summary>
		Public Sub New()
		    SetSQLProps()
		    InitSetDefaults()
		    MarkNew()
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is False, neither ForceDefaults nor SetDefaults runs, so the
		''' columns start empty. When it is True, the defaults come from ForceDefaults instead.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
		    SetSQLProps()
		    If useDatabaseDefaults Then
		        ForceDefaults()
		    End If
		    MarkNew()
		End Sub
		
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		
		''' <summary>
		''' Loads an existing row by its primary key value. Defaults are set first and then
		''' overwritten by the loaded values.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row whose named column equals the given value, after the same schema and
		''' default setup as the other constructors.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Ensures the shared table schema exists before any column access. It is safe to call
		''' repeatedly, because GetTableSchema builds the schema only once.
		''' </summary>
		Protected Shared Sub SetSQLProps()
		    GetTableSchema()
		End Sub
#End Region
		
#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema on first use, so static callers such as the typed column accessors
		''' work before any instance exists.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
		    Get
		        If BaseSchema Is Nothing Then
		            SetSQLProps
		        End If
		        Return BaseSchema
		    End Get
		End Property
		
		Private Shared Sub GetTableSchema()
		    ' The guard makes the schema a build-once, shared object. Later calls reuse the
		    ' BaseSchema set below.
		    If Not IsSchemaInitialized Then
		        'Schema declaration
		        Dim schema As TableSchema.Table = New TableSchema.Table("A_LinhasApoio", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
		        ' Columns are added in the order that the typed column accessors index by position
		        ' (0 to 11). Reordering these blocks changes what those accessors return.
		        schema.Columns = New TableSchema.TableColumnCollection()
		        schema.SchemaName = "dbo"
		        'columns
		        
		        Dim colvarPkLinhasApoio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		        colvarPkLinhasApoio.ColumnName = "PK_LinhasApoio"
		        colvarPkLinhasApoio.DataType = DbType.Int32
		        colvarPkLinhasApoio.MaxLength = 0
		        ' The database assigns the key value on insert. Only the primary key column is
		        ' auto-increment, non-nullable and marked as a key.
		        colvarPkLinhasApoio.AutoIncrement = true
		        colvarPkLinhasApoio.IsNullable = false
		        colvarPkLinhasApoio.IsPrimaryKey = true
		        colvarPkLinhasApoio.IsForeignKey = false
		        colvarPkLinhasApoio.IsReadOnly = false
		        schema.Columns.Add(colvarPkLinhasApoio)

		        Dim colvarFkDificuldade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		        colvarFkDificuldade.ColumnName = "FK_Dificuldade"
		        colvarFkDificuldade.DataType = DbType.Int32
		        colvarFkDificuldade.MaxLength = 0
		        colvarFkDificuldade.AutoIncrement = false
		        colvarFkDificuldade.IsNullable = true
		        colvarFkDificuldade.IsPrimaryKey = false
		        colvarFkDificuldade.IsForeignKey = false
		        colvarFkDificuldade.IsReadOnly = false
		        schema.Columns.Add(colvarFkDificuldade)

		        Dim colvarEstado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		        colvarEstado.ColumnName = "Estado"
		        colvarEstado.DataType = DbType.AnsiString
		        ' For string columns, MaxLength is the column's character limit: 100 here, 8000
		        ' for Estrategia, 2000 for Observacoes and 50 for the CreatedBy and ModifiedBy
		        ' columns.
		        colvarEstado.MaxLength = 100
		        colvarEstado.AutoIncrement = false
		        colvarEstado.IsNullable = true
		        colvarEstado.IsPrimaryKey = false
		        colvarEstado.IsForeignKey = false
		        colvarEstado.IsReadOnly = false
		        schema.Columns.Add(colvarEstado)

		        Dim colvarEstrategia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		        colvarEstrategia.ColumnName = "Estrategia"
		        colvarEstrategia.DataType = DbType.AnsiString
		        colvarEstrategia.MaxLength = 8000
		        colvarEstrategia.AutoIncrement = false
		        colvarEstrategia.IsNullable = true
		        colvarEstrategia.IsPrimaryKey = false
		        colvarEstrategia.IsForeignKey = false
		        colvarEstrategia.IsReadOnly = false
		        schema.Columns.Add(colvarEstrategia)

		        Dim colvarPropostoEm As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		        colvarPropostoEm.ColumnName = "PropostoEm"
		        colvarPropostoEm.DataType = DbType.DateTime
		        colvarPropostoEm.MaxLength = 0
		        colvarPropostoEm.AutoIncrement = false
		        colvarPropostoEm.IsNullable = true
		        colvarPropostoEm.IsPrimaryKey = false
		        colvarPropostoEm.IsForeignKey = false
		        colvarPropostoEm.IsReadOnly = false
		        schema.Columns.Add(colvarPropostoEm)

		        Dim colvarEncerradoEm As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		        colvarEncerradoEm.ColumnName = "EncerradoEm"
		        colvarEncerradoEm.DataType = DbType.DateTime
		        colvarEncerradoEm.MaxLength = 0
		        colvarEncerradoEm.AutoIncrement = false
		        colvarEncerradoEm.IsNullable = true
		        colvarEncerradoEm.IsPrimaryKey = false
		        colvarEncerradoEm.IsForeignKey = false
		        colvarEncerradoEm.IsReadOnly = false
		        schema.Columns.Add(colvarEncerradoEm)

		        Dim colvarFkFichaApoio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		        colvarFkFichaApoio.ColumnName = "FK_FichaApoio"
		        colvarFkFichaApoio.DataType = DbType.Int32
		        colvarFkFichaApoio.MaxLength = 0
		        colvarFkFichaApoio.AutoIncrement = false
		        colvarFkFichaApoio.IsNullable = true
		        colvarFkFichaApoio.IsPrimaryKey = false
		        colvarFkFichaApoio.IsForeignKey = false
		        colvarFkFichaApoio.IsReadOnly = false
		        schema.Columns.Add(colvarFkFichaApoio)

		        Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		        colvarCreatedOn.ColumnName = "CreatedOn"
		        colvarCreatedOn.DataType = DbType.DateTime
		        colvarCreatedOn.MaxLength = 0
		        colvarCreatedOn.AutoIncrement = false
		        colvarCreatedOn.IsNullable = true
		        colvarCreatedOn.IsPrimaryKey = false
		        colvarCreatedOn.IsForeignKey = false
		        colvarCreatedOn.IsReadOnly = false
		        schema.Columns.Add(colvarCreatedOn)

		        Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		        colvarCreatedBy.ColumnName = "CreatedBy"
		        colvarCreatedBy.DataType = DbType.AnsiString
		        colvarCreatedBy.MaxLength = 50
		        colvarCreatedBy.AutoIncrement = false
		        colvarCreatedBy.IsNullable = true
		        colvarCreatedBy.IsPrimaryKey = false
		        colvarCreatedBy.IsForeignKey = false
		        colvarCreatedBy.IsReadOnly = false
		        schema.Columns.Add(colvarCreatedBy)

		        Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		        colvarModifiedOn.ColumnName = "ModifiedOn"
		        colvarModifiedOn.DataType = DbType.DateTime
		        colvarModifiedOn.MaxLength = 0
		        colvarModifiedOn.AutoIncrement = false
		        colvarModifiedOn.IsNullable = true
		        colvarModifiedOn.IsPrimaryKey = false
		        colvarModifiedOn.IsForeignKey = false
		        colvarModifiedOn.IsReadOnly = false
		        schema.Columns.Add(colvarModifiedOn)

		        Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		        colvarModifiedBy.ColumnName = "ModifiedBy"
		        colvarModifiedBy.DataType = DbType.AnsiString
		        colvarModifiedBy.MaxLength = 50
		        colvarModifiedBy.AutoIncrement = false
		        colvarModifiedBy.IsNullable = true
		        colvarModifiedBy.IsPrimaryKey = false
		        colvarModifiedBy.IsForeignKey = false
		        colvarModifiedBy.IsReadOnly = false
		        schema.Columns.Add(colvarModifiedBy)

		        Dim colvarObservacoes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		        colvarObservacoes.ColumnName = "Observacoes"
		        colvarObservacoes.DataType = DbType.AnsiString
		        colvarObservacoes.MaxLength = 2000
		        colvarObservacoes.AutoIncrement = false
		        colvarObservacoes.IsNullable = true
		        colvarObservacoes.IsPrimaryKey = false
		        colvarObservacoes.IsForeignKey = false
		        colvarObservacoes.IsReadOnly = false
		        schema.Columns.Add(colvarObservacoes)
		        
		        ' Publishes the schema for the base class. The provider registration below lets
		        ' queries resolve A_LinhasApoio by name.
		        BaseSchema = schema
		        'add this schema to the provider
		        'so we can query it later
		        DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("A_LinhasApoio",schema)
		    End If
		End Sub
#End Region
		
#Region "Query Accessor"
		''' <summary>
		''' Returns a query bound to this table's schema and builds the schema first if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region
		
#Region "Properties"
		
		<XmlAttribute("Pk_LinhasApoio")> _
		Public Property Pk_LinhasApoio() As Integer
			Get
				' The key column is not nullable, so it is read directly as an Integer, with no
				' null mapping.
				Return GetColumnValue(Of Integer)(Columns.Pk_LinhasApoio)
			End Get
			Set
				SetColumnValue(Columns.Pk_LinhasApoio, value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_Dificuldade")> _
		Public Property Fk_Dificuldade() As Integer
			Get
			    ' The column is nullable. A database null reads as 0, so only
			    ' Fk_DificuldadeHasValue can tell a null apart from a stored 0.
			    Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Dificuldade)
			    If temp Is Nothing Then
			        Return 0
			    Else
			        Return CType(temp, Integer)
		        End If
			End Get
			Set
				SetColumnValue(Columns.Fk_Dificuldade, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_DificuldadeHasValue() As Boolean
			Get
			    ' True only when the stored value is not null. A stored 0 still counts as a value.
			    Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Dificuldade) Is Nothing,False,True)
			End Get
			Set
            	' Captures the current value before either write, so the check on the next lines
            	' sees the state as it was on entry.
            	Dim hasDefault As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Dificuldade)
				' Setting False clears the column to null.
				If not value then SetColumnValue(Columns.Fk_Dificuldade, Nothing)
				' Setting True on a null column stores the placeholder 0. On a column that already
				' has a value, setting True leaves it unchanged.
				if value and hasDefault Is Nothing then SetColumnValue (Columns.Fk_Dificuldade, 0)
			End Set
		End Property
			  
		<XmlAttribute("Estado")> _
		Public Property Estado() As String
			Get
				Return GetColumnValue(Of String)(Columns.Estado)
			End Get
			Set
				SetColumnValue(Columns.Estado, value)
			End Set
		End Property
		  
		<XmlAttribute("Estrategia")> _
		Public Property Estrategia() As String
			Get
				Return GetColumnValue(Of String)(Columns.Estrategia)
			End Get
			Set
				SetColumnValue(Columns.Estrategia, value)
			End Set
		End Property
		  
		<XmlAttribute("PropostoEm")> _
		Public Property PropostoEm() As DateTime
			Get
			    ' A null date reads as 1 Jan 1900. The same mapping applies to EncerradoEm,
			    ' CreatedOn and ModifiedOn.
			    Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.PropostoEm)
			    If temp Is Nothing Then
			        Return New DateTime(1900, 1, 1)
			    Else
			        Return CType(temp, DateTime)
		        End If
			End Get
			Set
				SetColumnValue(Columns.PropostoEm, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property PropostoEmHasValue() As Boolean
			Get
			    Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.PropostoEm) Is Nothing,False,True)
			End Get
			Set
            	Dim hasDefault As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.PropostoEm)
				If not value then SetColumnValue(Columns.PropostoEm, Nothing)
				' Setting True on a null date stores 1 Jan 1900, the same value that the getter
				' reports for null.
				if value and hasDefault Is Nothing then SetColumnValue (Columns.PropostoEm, New DateTime(1900, 1, 1))
			End Set
		End Property
			  
		<XmlAttribute("EncerradoEm")> _
		Public Property EncerradoEm() As DateTime
			Get
			    Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.EncerradoEm)
			    If temp Is Nothing Then
			        Return New DateTime(1900, 1, 1)
			    Else
			        Return CType(temp, DateTime)
		        End If
			End Get
			Set
				SetColumnValue(Columns.EncerradoEm, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property EncerradoEmHasValue() As Boolean
			Get
			    Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.EncerradoEm) Is Nothing,False,True)
			End Get
			Set
            	Dim hasDefault As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.EncerradoEm)
				If not value then SetColumnValue(Columns.EncerradoEm, Nothing)
				if value and hasDefault Is Nothing then SetColumnValue (Columns.EncerradoEm, New DateTime(1900, 1, 1))
			End Set
		End Property
			  
		<XmlAttribute("Fk_FichaApoio")> _
		Public Property Fk_FichaApoio() As Integer
			Get
			    Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FichaApoio)
			    If temp Is Nothing Then
			        Return 0
			    Else
			        Return CType(temp, Integer)
		        End If
			End Get
			Set
				SetColumnValue(Columns.Fk_FichaApoio, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_FichaApoioHasValue() As Boolean
			Get
			    Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FichaApoio) Is Nothing,False,True)
			End Get
			Set
            	Dim hasDefault As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FichaApoio)
				If not value then SetColumnValue(Columns.Fk_FichaApoio, Nothing)
				if value and hasDefault Is Nothing then SetColumnValue (Columns.Fk_FichaApoio, 0)
			End Set
		End Property
			  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
			    Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			    If temp Is Nothing Then
			        Return New DateTime(1900, 1, 1)
			    Else
			        Return CType(temp, DateTime)
		        End If
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
			    Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing,False,True)
			End Get
			Set
            	Dim hasDefault As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If not value then SetColumnValue(Columns.CreatedOn, Nothing)
				if value and hasDefault Is Nothing then SetColumnValue (Columns.CreatedOn, New DateTime(1900, 1, 1))
			End Set
		End Property
			  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
			    Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			    If temp Is Nothing Then
			        Return New DateTime(1900, 1, 1)
			    Else
			        Return CType(temp, DateTime)
		        End If
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
			    Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing,False,True)
			End Get
			Set
            	Dim hasDefault As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If not value then SetColumnValue(Columns.ModifiedOn, Nothing)
				if value and hasDefault Is Nothing then SetColumnValue (Columns.ModifiedOn, New DateTime(1900, 1, 1))
			End Set
		End Property
			  
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("Observacoes")> _
		Public Property Observacoes() As String
			Get
				Return GetColumnValue(Of String)(Columns.Observacoes)
			End Get
			Set
				SetColumnValue(Columns.Observacoes, value)
			End Set
		End Property
		
#End Region
		
#Region "Active Record Methods"
		
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
		Public Shared Sub Insert(varFk_Dificuldade As Integer,varEstado As String,varEstrategia As String,varPropostoEm As DateTime,varEncerradoEm As DateTime,varFk_FichaApoio As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varObservacoes As String)
			' Uses the parameterless constructor, so defaults are set and the record is marked
			' new. The key is left for the database to assign.
			Dim item As New LinhasApoio()
			
			' Every Integer and DateTime argument is written as a real value, so 0 or 1 Jan 1900
			' is stored as that value, not as null.
			item.Fk_Dificuldade = varFk_Dificuldade
			
			item.Estado = varEstado
			
			item.Estrategia = varEstrategia
			
			item.PropostoEm = varPropostoEm
			
			item.EncerradoEm = varEncerradoEm
			
			item.Fk_FichaApoio = varFk_FichaApoio
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.Observacoes = varObservacoes
			
		    ' Inside a web request, the record is saved under the request user's name. Otherwise,
		    ' it is saved under the current thread principal's name.
		    If System.Web.HttpContext.Current IsNot Nothing Then
	            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
	            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub
		
        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
		Public Shared Sub Update(varPk_LinhasApoio As Integer,varFk_Dificuldade As Integer,varEstado As String,varEstrategia As String,varPropostoEm As DateTime,varEncerradoEm As DateTime,varFk_FichaApoio As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varObservacoes As String)
			' Builds a fresh record instead of loading the row, so every column is overwritten
			' with the arguments, including CreatedOn and CreatedBy.
			Dim item As New LinhasApoio()
			
				item.Pk_LinhasApoio = varPk_LinhasApoio
			
				item.Fk_Dificuldade = varFk_Dificuldade
			
				item.Estado = varEstado
			
				item.Estrategia = varEstrategia
			
				item.PropostoEm = varPropostoEm
			
				item.EncerradoEm = varEncerradoEm
			
				item.Fk_FichaApoio = varFk_FichaApoio
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
				item.Observacoes = varObservacoes
			
	        ' Marks the record as existing, so Save updates the row with the given key instead of
	        ' inserting a new one.
	        item.IsNew = false
	        If System.Web.HttpContext.Current IsNot Nothing Then
		        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	        Else
		        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	        End If
		End Sub
		
#End Region
		
#Region "Typed Columns"
		
		''' <summary>
		''' Each accessor returns a column by its position in the schema, so it depends on the add
		''' order in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property Pk_LinhasApoioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_DificuldadeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property EstadoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property EstrategiaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property PropostoEmColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property EncerradoEmColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_FichaApoioColumn() As TableSchema.TableColumn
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
		
		Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
#End Region
		
#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names as shared strings. These are the keys that the
		''' properties pass to GetColumnValue and SetColumnValue.
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member. The rest are
			''' shared.
			''' </summary>
			Dim x As Integer
			Public Shared Pk_LinhasApoio As String = "PK_LinhasApoio"
			Public Shared Fk_Dificuldade As String = "FK_Dificuldade"
			Public Shared Estado As String = "Estado"
			Public Shared Estrategia As String = "Estrategia"
			Public Shared PropostoEm As String = "PropostoEm"
			Public Shared EncerradoEm As String = "EncerradoEm"
			Public Shared Fk_FichaApoio As String = "FK_FichaApoio"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared Observacoes As String = "Observacoes"
		End Structure
#End Region
	End Class
End Namespace
