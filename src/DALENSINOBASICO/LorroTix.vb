' Maps rows of the P_ProfessorSintesesDominiosAvaliacaoModulos table to SubSonic ActiveRecord
' objects, and gives that record and ProfessorSumario list types that can be narrowed in memory.
' The record builds its table schema once, on first need, and registers it with the
' SubSonicProviderEnsinoBasico provider. The constructors, Schema, CreateQuery and the typed
' column accessors all go through that schema, and the index-based accessors depend on the order
' in which columns are added during the build. Typed properties read and write values by the names
' held in Columns, replacing database NULL with fixed placeholders, with HasValue companions to
' tell NULL apart. Insert and Update fill every column in one call and save under the current
' user's name.
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.DataService
Imports SubSonic.DataProvider

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' Collection class for the P_ProfessorSintesesDominiosAvaliacaoModulos table.
	''' </summary>
    <Serializable()> _
    Public Class ProfessorSintesesDominiosAvaliacaoModuloCollection
        Inherits ActiveList(Of ProfessorSintesesDominiosAvaliacaoModulo, ProfessorSintesesDominiosAvaliacaoModuloCollection)
        Public Sub New()
        End Sub


        ''' <summary>
        ''' Narrows the already loaded items in place against the collection's wheres list, with no
        ''' database round trip, and returns the same instance so calls can be chained. An item is
        ''' kept only if it passes every where the code evaluates; an empty wheres list leaves the
        ''' collection unchanged.
        ''' </summary>
        Public Function Filter() As ProfessorSintesesDominiosAvaliacaoModuloCollection
            ' Walks from the last index down to zero, so removing item i only shifts items already
            ' visited and no item is skipped. With 3 items, removing index 2 leaves indexes 1 and
            ' 0 still to visit in place.
            for i As Integer = Me.Count - 1 To 0 Step -1
                Dim pObj As ProfessorSintesesDominiosAvaliacaoModulo = Me(i)
                
                Dim pInvalid as Boolean = false

                ' Each where is tested in turn, and the first failure ends the tests for this
                ' item.
                For Each pWhere As SubSonic.Where In wheres
                    
                    ' The flag is reset per where, so only the where just tested decides whether
                    ' the item goes.
                    pInvalid = false

                    ' ColumnName is looked up as a property name of the record, ignoring case, so
                    ' the database column name from Columns also finds its property.
                    Dim pInfo As System.Reflection.PropertyInfo = pObj.GetType().GetProperty(pWhere.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    ' The property value is read by reflection, so any public readable property
                    ' whose name matches the column, ignoring case, can be filtered on.
                    If pInfo.CanRead Then
                        Dim pValue As Object = pInfo.GetValue(pObj, Nothing)
                        ' Only Comparison.Equals is evaluated here; a where with any other
                        ' comparison leaves pInvalid False, so it never removes an item.
                        Select Case pWhere.Comparison
                            
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals on boxed values compares type as well as value, so
                                ' an Integer property 5 against a Long parameter 5 counts as a
                                ' mismatch. Nothing equals Nothing, so a NULL-backed string
                                ' matches a Nothing parameter.
                                If Not Object.Equals(pValue, pWhere.ParameterValue) Then pInvalid = True
                        End Select
                    End If

                    ' Removing here and leaving the where loop means an item is removed at most
                    ' once, even if several wheres fail.
                    If pInvalid Then
                        Remove(pObj)
                        Exit For
                    End If
                Next
            Next
            ' The result is this same collection, now holding only the matching items.
            Return Me
        End Function
        
    End Class


	''' <summary>
	''' Active Record object for the P_ProfessorSintesesDominiosAvaliacaoModulos table.
	''' </summary>
    <Serializable()> _
	Public Class ProfessorSintesesDominiosAvaliacaoModulo
		Inherits ActiveRecord(Of ProfessorSintesesDominiosAvaliacaoModulo)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds a new, unsaved record: the schema comes first, then the schema defaults are
		''' applied, then the record is marked new so Save inserts it.
		''' </summary>
		Public Sub New()
		  SetSQLProps()
		  InitSetDefaults()
		  MarkNew()			
		End Sub
		
        ''' <summary>
        ''' Skips SetDefaults; with useDatabaseDefaults True the values come from ForceDefaults
        ''' instead, and with False the columns keep whatever they start with. The record is still
        ''' marked new.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

		''' <summary>
		''' Wraps SetDefaults so the parameterless and loading constructors share one default step.
		''' </summary>
		Private Sub InitSetDefaults()
		SetDefaults()
		End Sub
		
		''' <summary>
		''' Fills the record from the row whose primary key equals keyID; the schema and defaults
		''' are set first so the load has the table description to work with.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' Fills the record from a row found by one column name and value, such as Columns.Periodo
		''' and 2, after the same schema and default steps.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam( columnName,columnValue )
		End Sub
		
		''' <summary>
		''' Runs first in every constructor so BaseSchema exists before any default or load step;
		''' repeat calls cost only the IsSchemaInitialized check.
		''' </summary>
		Protected Shared Sub SetSQLProps() 
		  GetTableSchema()
		End Sub

		#End Region
		
		#Region ".Props and .Schema" 
				
		''' <summary>
		''' Gives the table description to callers, building it on first access if no constructor
		''' has yet run, so static helpers such as CreateQuery work before any instance exists.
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
		''' Builds the description of all 12 columns once and stores it in BaseSchema; it also
		''' registers it with the provider so queries by table name can find it.
		''' </summary>
		Private Shared Sub GetTableSchema() 
			' Once the schema is initialized, every later call does nothing, so the columns are
			' added only once.
			If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schemaTable As TableSchema.Table = New TableSchema.Table("P_ProfessorSintesesDominiosAvaliacaoModulos", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
			' Columns are added in a fixed order, and the typed column accessors read them back by
			' index 0 to 11; reordering or inserting a column here shifts every accessor below.
			schemaTable.Columns = New TableSchema.TableColumnCollection()
			schemaTable.SchemaName = "dbo"
			'columns
			
			Dim colvarPkProfessorSinteseDominioAvaliacaoModulos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			' Primary key: the only column that is not nullable, and auto-incrementing, so its
			' value comes from the database on insert and Insert never sets it.
			colvarPkProfessorSinteseDominioAvaliacaoModulos.ColumnName = "PK_ProfessorSinteseDominioAvaliacaoModulos"
			colvarPkProfessorSinteseDominioAvaliacaoModulos.DataType = DbType.Int32
			colvarPkProfessorSinteseDominioAvaliacaoModulos.MaxLength = 0
			colvarPkProfessorSinteseDominioAvaliacaoModulos.AutoIncrement = true
			colvarPkProfessorSinteseDominioAvaliacaoModulos.IsNullable = false
			colvarPkProfessorSinteseDominioAvaliacaoModulos.IsPrimaryKey = true
			colvarPkProfessorSinteseDominioAvaliacaoModulos.IsForeignKey = false
			colvarPkProfessorSinteseDominioAvaliacaoModulos.IsReadOnly = false
			
			schemaTable.Columns.Add(colvarPkProfessorSinteseDominioAvaliacaoModulos)
			
			' The FK_ columns are nullable Int32 values, and none of them is flagged as a foreign
			' key in this schema.
			Dim colvarFkAreaParametroCurriculoModulo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarFkAreaParametroCurriculoModulo.ColumnName = "FK_AreaParametroCurriculoModulo"
			colvarFkAreaParametroCurriculoModulo.DataType = DbType.Int32
			colvarFkAreaParametroCurriculoModulo.MaxLength = 0
			colvarFkAreaParametroCurriculoModulo.AutoIncrement = false
			colvarFkAreaParametroCurriculoModulo.IsNullable = true
			colvarFkAreaParametroCurriculoModulo.IsPrimaryKey = false
			colvarFkAreaParametroCurriculoModulo.IsForeignKey = false
			colvarFkAreaParametroCurriculoModulo.IsReadOnly = false
			
			schemaTable.Columns.Add(colvarFkAreaParametroCurriculoModulo)
			
			Dim colvarFkAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarFkAvaliacao.ColumnName = "FK_Avaliacao"
			colvarFkAvaliacao.DataType = DbType.Int32
			colvarFkAvaliacao.MaxLength = 0
			colvarFkAvaliacao.AutoIncrement = false
			colvarFkAvaliacao.IsNullable = true
			colvarFkAvaliacao.IsPrimaryKey = false
			colvarFkAvaliacao.IsForeignKey = false
			colvarFkAvaliacao.IsReadOnly = false
			
			schemaTable.Columns.Add(colvarFkAvaliacao)
			
			Dim colvarFkLinhaMatriculaNotaModulo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarFkLinhaMatriculaNotaModulo.ColumnName = "FK_LinhaMatriculaNotaModulo"
			colvarFkLinhaMatriculaNotaModulo.DataType = DbType.Int32
			colvarFkLinhaMatriculaNotaModulo.MaxLength = 0
			colvarFkLinhaMatriculaNotaModulo.AutoIncrement = false
			colvarFkLinhaMatriculaNotaModulo.IsNullable = true
			colvarFkLinhaMatriculaNotaModulo.IsPrimaryKey = false
			colvarFkLinhaMatriculaNotaModulo.IsForeignKey = false
			colvarFkLinhaMatriculaNotaModulo.IsReadOnly = false
			
			schemaTable.Columns.Add(colvarFkLinhaMatriculaNotaModulo)
			
			Dim colvarPeriodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarPeriodo.ColumnName = "Periodo"
			colvarPeriodo.DataType = DbType.Int32
			colvarPeriodo.MaxLength = 0
			colvarPeriodo.AutoIncrement = false
			colvarPeriodo.IsNullable = true
			colvarPeriodo.IsPrimaryKey = false
			colvarPeriodo.IsForeignKey = false
			colvarPeriodo.IsReadOnly = false
			
			schemaTable.Columns.Add(colvarPeriodo)
			
			' The audit columns CreatedOn and ModifiedOn are nullable DateTime values, and their
			' properties turn NULL into 1900-01-01.
			Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarCreatedOn.ColumnName = "CreatedOn"
			colvarCreatedOn.DataType = DbType.DateTime
			colvarCreatedOn.MaxLength = 0
			colvarCreatedOn.AutoIncrement = false
			colvarCreatedOn.IsNullable = true
			colvarCreatedOn.IsPrimaryKey = false
			colvarCreatedOn.IsForeignKey = false
			colvarCreatedOn.IsReadOnly = false
			
			schemaTable.Columns.Add(colvarCreatedOn)
			
			' AnsiString columns are non-Unicode text with a declared maximum length: 50 for the
			' user names and Nota, 250 for NotaDescricao.
			Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarCreatedBy.ColumnName = "CreatedBy"
			colvarCreatedBy.DataType = DbType.AnsiString
			colvarCreatedBy.MaxLength = 50
			colvarCreatedBy.AutoIncrement = false
			colvarCreatedBy.IsNullable = true
			colvarCreatedBy.IsPrimaryKey = false
			colvarCreatedBy.IsForeignKey = false
			colvarCreatedBy.IsReadOnly = false
			
			schemaTable.Columns.Add(colvarCreatedBy)
			
			Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarModifiedOn.ColumnName = "ModifiedOn"
			colvarModifiedOn.DataType = DbType.DateTime
			colvarModifiedOn.MaxLength = 0
			colvarModifiedOn.AutoIncrement = false
			colvarModifiedOn.IsNullable = true
			colvarModifiedOn.IsPrimaryKey = false
			colvarModifiedOn.IsForeignKey = false
			colvarModifiedOn.IsReadOnly = false
			
			schemaTable.Columns.Add(colvarModifiedOn)
			
			Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarModifiedBy.ColumnName = "ModifiedBy"
			colvarModifiedBy.DataType = DbType.AnsiString
			colvarModifiedBy.MaxLength = 50
			colvarModifiedBy.AutoIncrement = false
			colvarModifiedBy.IsNullable = true
			colvarModifiedBy.IsPrimaryKey = false
			colvarModifiedBy.IsForeignKey = false
			colvarModifiedBy.IsReadOnly = false
			
			schemaTable.Columns.Add(colvarModifiedBy)
			
			Dim colvarNota As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarNota.ColumnName = "Nota"
			colvarNota.DataType = DbType.AnsiString
			colvarNota.MaxLength = 50
			colvarNota.AutoIncrement = false
			colvarNota.IsNullable = true
			colvarNota.IsPrimaryKey = false
			colvarNota.IsForeignKey = false
			colvarNota.IsReadOnly = false
			
			schemaTable.Columns.Add(colvarNota)
			
			Dim colvarNotaDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarNotaDescricao.ColumnName = "NotaDescricao"
			colvarNotaDescricao.DataType = DbType.AnsiString
			colvarNotaDescricao.MaxLength = 250
			colvarNotaDescricao.AutoIncrement = false
			colvarNotaDescricao.IsNullable = true
			colvarNotaDescricao.IsPrimaryKey = false
			colvarNotaDescricao.IsForeignKey = false
			colvarNotaDescricao.IsReadOnly = false
			
			schemaTable.Columns.Add(colvarNotaDescricao)
			
			' NotaPositiva is the only Boolean column; its property reads NULL as False.
			Dim colvarNotaPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
			colvarNotaPositiva.ColumnName = "NotaPositiva"
			colvarNotaPositiva.DataType = DbType.Boolean
			colvarNotaPositiva.MaxLength = 0
			colvarNotaPositiva.AutoIncrement = false
			colvarNotaPositiva.IsNullable = true
			colvarNotaPositiva.IsPrimaryKey = false
			colvarNotaPositiva.IsForeignKey = false
			colvarNotaPositiva.IsReadOnly = false
			
			schemaTable.Columns.Add(colvarNotaPositiva)
			
				' BaseSchema is set before the provider registration, so the instance already
				' holds the schema when the provider receives it.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_ProfessorSintesesDominiosAvaliacaoModulos",schemaTable)
			End If
		End Sub
		
		''' <summary>
		''' Starts a SubSonic query over this table; Schema ensures the table description exists
		''' before the query is built.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		  
		''' <summary>
		''' The primary key is read as a plain Integer with no HasValue companion, since the column
		''' is never NULL.
		''' </summary>
		<XmlAttribute("Pk_ProfessorSinteseDominioAvaliacaoModulos")> _
		Public Property Pk_ProfessorSinteseDominioAvaliacaoModulos As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorSinteseDominioAvaliacaoModulos)
			End Get
			Set
				SetColumnValue(Columns.Pk_ProfessorSinteseDominioAvaliacaoModulos, Value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_AreaParametroCurriculoModulo")> _
		Public Property Fk_AreaParametroCurriculoModulo As Integer
			Get
				' NULL reads as 0, so a record with no area and one with area 0 look alike here;
				' reading and writing the value back stores 0, not NULL. Use the HasValue property
				' to tell them apart.
				Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AreaParametroCurriculoModulo), 0)
			End Get
			Set
				SetColumnValue(Columns.Fk_AreaParametroCurriculoModulo, Value)
			End Set
		End Property
		
		''' <summary>
		''' Excluded from XML so only the value attribute is serialized; it reports whether the
		''' column holds a value rather than NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_AreaParametroCurriculoModuloHasValue As Boolean
	        Get
	            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AreaParametroCurriculoModulo).HasValue
	        End Get
	        Set
	            ' The current value is read first so that setting True can leave an existing value
	            ' alone.
	            Dim fk_AreaParametroCurriculoModuloValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AreaParametroCurriculoModulo)
	            ' False writes NULL. True writes the placeholder 0 only when the column is NULL:
	            ' with NULL it becomes 0, with 7 it stays 7.
	            If Not value Then
	                SetColumnValue(Columns.Fk_AreaParametroCurriculoModulo, Nothing)
	            ElseIf value And (Not fk_AreaParametroCurriculoModuloValue.HasValue) Then
	                SetColumnValue(Columns.Fk_AreaParametroCurriculoModulo, 0)
	            End If
	        End Set
	    End Property
		  
		<XmlAttribute("Fk_Avaliacao")> _
		Public Property Fk_Avaliacao As Integer
			Get
				' Same NULL-to-0 mapping as the other nullable integer columns.
				Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Avaliacao), 0)
			End Get
			Set
				SetColumnValue(Columns.Fk_Avaliacao, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_AvaliacaoHasValue As Boolean
	        Get
	            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Avaliacao).HasValue
	        End Get
	        Set
	            ' False clears FK_Avaliacao to NULL; True sets it to 0 only if it was NULL.
	            Dim fk_AvaliacaoValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Avaliacao)
	            If Not value Then
	                SetColumnValue(Columns.Fk_Avaliacao, Nothing)
	            ElseIf value And (Not fk_AvaliacaoValue.HasValue) Then
	                SetColumnValue(Columns.Fk_Avaliacao, 0)
	            End If
	        End Set
	    End Property
		  
		<XmlAttribute("Fk_LinhaMatriculaNotaModulo")> _
		Public Property Fk_LinhaMatriculaNotaModulo As Integer
			Get
				' NULL reads as 0; pair with Fk_LinhaMatriculaNotaModuloHasValue to detect a
				' missing link.
				Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_LinhaMatriculaNotaModulo), 0)
			End Get
			Set
				SetColumnValue(Columns.Fk_LinhaMatriculaNotaModulo, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_LinhaMatriculaNotaModuloHasValue As Boolean
	        Get
	            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_LinhaMatriculaNotaModulo).HasValue
	        End Get
	        Set
	            ' The same pattern applies: True with the column NULL stores 0, while True with a
	            ' stored 3 keeps 3.
	            Dim fk_LinhaMatriculaNotaModuloValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_LinhaMatriculaNotaModulo)
	            If Not value Then
	                SetColumnValue(Columns.Fk_LinhaMatriculaNotaModulo, Nothing)
	            ElseIf value And (Not fk_LinhaMatriculaNotaModuloValue.HasValue) Then
	                SetColumnValue(Columns.Fk_LinhaMatriculaNotaModulo, 0)
	            End If
	        End Set
	    End Property
		  
		<XmlAttribute("Periodo")> _
		Public Property Periodo As Integer
			Get
				' A missing Periodo reads as 0, indistinguishable from a stored 0 without
				' PeriodoHasValue.
				Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Periodo), 0)
			End Get
			Set
				SetColumnValue(Columns.Periodo, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property PeriodoHasValue As Boolean
	        Get
	            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Periodo).HasValue
	        End Get
	        Set
	            ' PeriodoHasValue = False writes NULL; True fills 0 only when the column is NULL.
	            Dim periodoValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Periodo)
	            If Not value Then
	                SetColumnValue(Columns.Periodo, Nothing)
	            ElseIf value And (Not periodoValue.HasValue) Then
	                SetColumnValue(Columns.Periodo, 0)
	            End If
	        End Set
	    End Property
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As Date
			Get
				' NULL reads as 1900-01-01, a fixed placeholder date rather than an error.
				Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn), New DateTime(1900, 1, 1))
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
	        Get
	            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
	        End Get
	        Set
	            ' Setting True on a NULL CreatedOn stores 1900-01-01, the same value the getter
	            ' returns for NULL.
	            Dim createdOnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
	            If Not value Then
	                SetColumnValue(Columns.CreatedOn, Nothing)
	            ElseIf value And (Not createdOnValue.HasValue) Then
	                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
	            End If
	        End Set
	    End Property
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				' String columns have no HasValue companion; the value is passed straight through
				' to the column store.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, Value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As Date
			Get
				' NULL reads as 1900-01-01, as for CreatedOn.
				Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn), New DateTime(1900, 1, 1))
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
	        Get
	            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
	        End Get
	        Set
	            ' Setting True on a NULL ModifiedOn stores 1900-01-01; an existing date is kept.
	            Dim modifiedOnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
	            If Not value Then
	                SetColumnValue(Columns.ModifiedOn, Nothing)
	            ElseIf value And (Not modifiedOnValue.HasValue) Then
	                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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
		  
		<XmlAttribute("Nota")> _
		Public Property Nota As String
			Get
				Return GetColumnValue(Of String)(Columns.Nota)
			End Get
			Set
				SetColumnValue(Columns.Nota, Value)
			End Set
		End Property
		  
		<XmlAttribute("NotaDescricao")> _
		Public Property NotaDescricao As String
			Get
				Return GetColumnValue(Of String)(Columns.NotaDescricao)
			End Get
			Set
				SetColumnValue(Columns.NotaDescricao, Value)
			End Set
		End Property
		  
		<XmlAttribute("NotaPositiva")> _
		Public Property NotaPositiva As Boolean
			Get
				' NULL reads as False, so an unset NotaPositiva looks the same as a stored False.
				Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.NotaPositiva), False)
			End Get
			Set
				SetColumnValue(Columns.NotaPositiva, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NotaPositivaHasValue As Boolean
	        Get
	            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.NotaPositiva).HasValue
	        End Get
	        Set
	            ' True on a NULL NotaPositiva stores False, matching what the getter already
	            ' showed; False clears it to NULL.
	            Dim notaPositivaValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.NotaPositiva)
	            If Not value Then
	                SetColumnValue(Columns.NotaPositiva, Nothing)
	            ElseIf value And (Not notaPositivaValue.HasValue) Then
	                SetColumnValue(Columns.NotaPositiva, False)
	            End If
	        End Set
	    End Property
		
		#End Region
    
			
		#Region "Ctor from params"
		''' <summary>
		''' Inserts one row in a single call. The parameters are non-nullable, so every nullable
		''' column gets a real value (0, a date or False) and none can be left NULL this way; the
		''' primary key is left to the database.
		''' </summary>
		Public Shared Sub Insert(varFk_AreaParametroCurriculoModulo As Int32, varFk_Avaliacao As Int32, varFk_LinhaMatriculaNotaModulo As Int32, varPeriodo As Int32, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varNota As String, varNotaDescricao As String, varNotaPositiva As Boolean) 
			Dim item As ProfessorSintesesDominiosAvaliacaoModulo = New ProfessorSintesesDominiosAvaliacaoModulo()
			item.Fk_AreaParametroCurriculoModulo = varFk_AreaParametroCurriculoModulo
			item.Fk_Avaliacao = varFk_Avaliacao
			item.Fk_LinhaMatriculaNotaModulo = varFk_LinhaMatriculaNotaModulo
			item.Periodo = varPeriodo
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.Nota = varNota
			item.NotaDescricao = varNotaDescricao
			item.NotaPositiva = varNotaPositiva
		
			' Save takes a user name; inside a web request it comes from the request's user, and
			' otherwise from the thread's principal, so it also runs outside ASP.NET.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Overwrites every column of the row with the given primary key, including CreatedOn and
		''' CreatedBy, so callers must pass the stored values for any column they mean to keep.
		''' </summary>
		Public Shared Sub Update(varPk_ProfessorSinteseDominioAvaliacaoModulos As Int32, varFk_AreaParametroCurriculoModulo As Int32, varFk_Avaliacao As Int32, varFk_LinhaMatriculaNotaModulo As Int32, varPeriodo As Int32, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varNota As String, varNotaDescricao As String, varNotaPositiva As Boolean) 
			' A fresh record is built rather than loaded, so the row is written without being read
			' first.
			Dim item As ProfessorSintesesDominiosAvaliacaoModulo = New ProfessorSintesesDominiosAvaliacaoModulo()
			item.Pk_ProfessorSinteseDominioAvaliacaoModulos = varPk_ProfessorSinteseDominioAvaliacaoModulos
			item.Fk_AreaParametroCurriculoModulo = varFk_AreaParametroCurriculoModulo
			item.Fk_Avaliacao = varFk_Avaliacao
			item.Fk_LinhaMatriculaNotaModulo = varFk_LinhaMatriculaNotaModulo
			item.Periodo = varPeriodo
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.Nota = varNota
			item.NotaDescricao = varNotaDescricao
			item.NotaPositiva = varNotaPositiva
		
			' Marking the record as not new makes Save update the row identified by the primary
			' key instead of inserting one.
			item.IsNew = false
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
    
		#Region "Typed Columns"
		''' <summary>
		''' Each typed column accessor returns the column at a fixed index of Schema.Columns, which
		''' matches the order of the Add calls in GetTableSchema: 0 is the key, 11 is NotaPositiva.
		''' </summary>
		Public Shared ReadOnly Property Pk_ProfessorSinteseDominioAvaliacaoModulosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_AreaParametroCurriculoModuloColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_AvaliacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_LinhaMatriculaNotaModuloColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property PeriodoColumn() As TableSchema.TableColumn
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
		
		Public Shared ReadOnly Property NotaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaDescricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property NotaPositivaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		#End Region	

		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names as shared strings, used by the properties to read and
		''' write values and by callers to name columns in queries and wheres.
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' A Visual Basic structure needs at least one instance member, and this field provides
			''' it; all the names below are shared.
			''' </summary>
			Dim x as integer
		    ''' <summary>
		    ''' Each string must match the ColumnName given in GetTableSchema, including case where
		    ''' the provider requires it; a mismatch makes the property read or write a column the
		    ''' schema lacks.
		    ''' </summary>
		    Public Shared Pk_ProfessorSinteseDominioAvaliacaoModulos As String = "PK_ProfessorSinteseDominioAvaliacaoModulos"
		    Public Shared Fk_AreaParametroCurriculoModulo As String = "FK_AreaParametroCurriculoModulo"
		    Public Shared Fk_Avaliacao As String = "FK_Avaliacao"
		    Public Shared Fk_LinhaMatriculaNotaModulo As String = "FK_LinhaMatriculaNotaModulo"
		    Public Shared Periodo As String = "Periodo"
		    Public Shared CreatedOn As String = "CreatedOn"
		    Public Shared CreatedBy As String = "CreatedBy"
		    Public Shared ModifiedOn As String = "ModifiedOn"
		    Public Shared ModifiedBy As String = "ModifiedBy"
		    Public Shared Nota As String = "Nota"
		    Public Shared NotaDescricao As String = "NotaDescricao"
		    Public Shared NotaPositiva As String = "NotaPositiva"
		End Structure
		
		#End Region
		
	End Class

    ''' <summary>
    ''' A list of ProfessorSumario records with the same in-memory Filter as the collection above.
    ''' </summary>
    <Serializable()> _
    Public Class ProfessorSumarioCollection
        Inherits ActiveList(Of ProfessorSumario, ProfessorSumarioCollection)
        Public Sub New()
        End Sub


        ''' <summary>
        ''' Removes items that fail any evaluated where, checking them by reflection on
        ''' ProfessorSumario properties, and returns this same collection.
        ''' </summary>
        Public Function Filter() As ProfessorSumarioCollection
            ' The reverse walk keeps indexes of unvisited items stable while items are removed.
            for i As Integer = Me.Count - 1 To 0 Step -1
                Dim pObj As ProfessorSumario = Me(i)
                
                Dim pInvalid as Boolean = false

                ' As above, only the where under test decides removal, and the first failing where
                ' ends the checks for that item.
                For Each pWhere As SubSonic.Where In wheres
                    
                    pInvalid = false

                    ' The column name is matched to a public instance property ignoring case, so
                    ' column names in any casing find their property.
                    Dim pInfo As System.Reflection.PropertyInfo = pObj.GetType().GetProperty(pWhere.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pInfo.CanRead Then
                        Dim pValue As Object = pInfo.GetValue(pObj, Nothing)
                        ' Comparisons other than Equals are not evaluated and never cause removal.
                        Select Case pWhere.Comparison
                            
                            Case SubSonic.Comparison.Equals
                                ' Values must match in type and value under Object.Equals; an
                                ' Integer 1 does not equal a Long 1.
                                If Not Object.Equals(pValue, pWhere.ParameterValue) Then pInvalid = True
                        End Select
                    End If

                    If pInvalid Then
                        Remove(pObj)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
        
    End Class

End namespace
