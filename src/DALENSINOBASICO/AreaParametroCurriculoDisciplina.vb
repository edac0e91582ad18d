' Maps one row of the C_AreaParametroCurriculoDisciplina table, reached through the
' SubSonicProviderEnsinoBasico provider, onto a SubSonic ActiveRecord object with typed
' properties. Every constructor first makes sure the shared table schema exists. GetTableSchema
' builds that schema once, and the Schema property, CreateQuery and the typed column accessors
' then reuse it. Properties read and write column values by the names held in the Columns
' structure. Nullable columns return a placeholder when null and have a companion HasValue flag.
' The shared Insert and Update methods fill a fresh instance from their arguments and save it
' under the current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' ActiveRecord class which wraps the C_AreaParametroCurriculoDisciplina table.
	''' </summary>
	<System.Serializable()> _
	Public Class AreaParametroCurriculoDisciplina
		Inherits ActiveRecord(Of AreaParametroCurriculoDisciplina)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates a record meant for insertion. Schema setup runs first, so the table definition
		''' exists before SetDefaults and MarkNew act on the record. MarkNew flags the record so
		''' that a later Save inserts a row rather than updating one.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			Me.InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Behaves like the parameterless constructor except for defaults. With True, ForceDefaults
		''' is used instead of SetDefaults. With False, no defaults are applied at all before the
		''' record is marked new.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
        
		''' <summary>
		''' Gives the parameterless constructor and the two loading constructors one shared call for
		''' applying defaults.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
        
		''' <summary>
		''' Loads an existing row by its primary key value. Defaults are set first, so any column
		''' that LoadByKey fills replaces its default.
		''' </summary>
		Public Sub New(keyID As Object)
			Me.SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' Loads a row whose column named columnName equals columnValue. Pass a name from the
		''' Columns structure, such as Columns.Codigo, so that it matches the ColumnName strings in
		''' the schema.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			Me.SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Called from every constructor and from Schema. It only delegates to GetTableSchema,
		''' whose guard ensures the build happens once.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
#End Region
		
#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Returns the table definition shared by all instances, building it lazily. Reading it
        ''' before any constructor has run still triggers the schema build.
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
        ''' Builds the column list in a fixed order and registers it with the provider. The order of
        ''' the Add calls defines the positions the typed column accessors use, from 0 for the key
        ''' to 11 for OrdemArea. Inserting or moving a column here therefore shifts those positions.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' Later constructor calls find the schema already initialized, so it is not rebuilt or
            ' registered with the provider a second time.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("C_AreaParametroCurriculoDisciplina", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                ' Queries generated from this schema address the table in the dbo schema.
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkAreaParametroCurriculoDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Position 0, the identity key. AutoIncrement means the database supplies the
                ' value on insert, which is why Insert never sets it. The column name uses an
                ' upper-case PK_ prefix, unlike the property name.
                colvarPkAreaParametroCurriculoDisciplina.ColumnName = "PK_AreaParametroCurriculoDisciplina"
                colvarPkAreaParametroCurriculoDisciplina.DataType = DbType.Int32
                colvarPkAreaParametroCurriculoDisciplina.MaxLength = 0
                colvarPkAreaParametroCurriculoDisciplina.AutoIncrement = True
                colvarPkAreaParametroCurriculoDisciplina.IsNullable = False
                colvarPkAreaParametroCurriculoDisciplina.IsPrimaryKey = True
                colvarPkAreaParametroCurriculoDisciplina.IsForeignKey = False
                colvarPkAreaParametroCurriculoDisciplina.IsReadOnly = False
                schema.Columns.Add(colvarPkAreaParametroCurriculoDisciplina)

                Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkEscola.ColumnName = "FK_Escola"
                colvarFkEscola.DataType = DbType.Int32
                colvarFkEscola.MaxLength = 0
                colvarFkEscola.AutoIncrement = False
                ' Every column after the key is declared nullable. This is why the integer and
                ' date properties below come with a HasValue companion.
                colvarFkEscola.IsNullable = True
                colvarFkEscola.IsPrimaryKey = False
                colvarFkEscola.IsForeignKey = False
                colvarFkEscola.IsReadOnly = False
                schema.Columns.Add(colvarFkEscola)

                Dim colvarCodigo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCodigo.ColumnName = "Codigo"
                colvarCodigo.DataType = DbType.AnsiString
                ' AnsiString columns carry a length limit, 50 here and 255 for DescricaoArea. The
                ' numeric and date columns use MaxLength 0.
                colvarCodigo.MaxLength = 50
                colvarCodigo.AutoIncrement = False
                colvarCodigo.IsNullable = True
                colvarCodigo.IsPrimaryKey = False
                colvarCodigo.IsForeignKey = False
                colvarCodigo.IsReadOnly = False
                schema.Columns.Add(colvarCodigo)

                Dim colvarAbreviaturaArea As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAbreviaturaArea.ColumnName = "AbreviaturaArea"
                colvarAbreviaturaArea.DataType = DbType.AnsiString
                colvarAbreviaturaArea.MaxLength = 50
                colvarAbreviaturaArea.AutoIncrement = False
                colvarAbreviaturaArea.IsNullable = True
                colvarAbreviaturaArea.IsPrimaryKey = False
                colvarAbreviaturaArea.IsForeignKey = False
                colvarAbreviaturaArea.IsReadOnly = False
                schema.Columns.Add(colvarAbreviaturaArea)

                Dim colvarDescricaoArea As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDescricaoArea.ColumnName = "DescricaoArea"
                colvarDescricaoArea.DataType = DbType.AnsiString
                colvarDescricaoArea.MaxLength = 255
                colvarDescricaoArea.AutoIncrement = False
                colvarDescricaoArea.IsNullable = True
                colvarDescricaoArea.IsPrimaryKey = False
                colvarDescricaoArea.IsForeignKey = False
                colvarDescricaoArea.IsReadOnly = False
                schema.Columns.Add(colvarDescricaoArea)

                ' The four audit columns (CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) are
                ' ordinary nullable columns at positions 5 to 8. Their date getters fall back to a
                ' 1900-01-01 placeholder.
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

                Dim colvarFkNivelEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkNivelEnsino.ColumnName = "FK_NivelEnsino"
                colvarFkNivelEnsino.DataType = DbType.Int32
                colvarFkNivelEnsino.MaxLength = 0
                colvarFkNivelEnsino.AutoIncrement = False
                colvarFkNivelEnsino.IsNullable = True
                colvarFkNivelEnsino.IsPrimaryKey = False
                colvarFkNivelEnsino.IsForeignKey = False
                colvarFkNivelEnsino.IsReadOnly = False
                schema.Columns.Add(colvarFkNivelEnsino)

                Dim colvarAnoLectivoAreaParametro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoLectivoAreaParametro.ColumnName = "AnoLectivoAreaParametro"
                colvarAnoLectivoAreaParametro.DataType = DbType.Int32
                colvarAnoLectivoAreaParametro.MaxLength = 0
                colvarAnoLectivoAreaParametro.AutoIncrement = False
                colvarAnoLectivoAreaParametro.IsNullable = True
                colvarAnoLectivoAreaParametro.IsPrimaryKey = False
                colvarAnoLectivoAreaParametro.IsForeignKey = False
                colvarAnoLectivoAreaParametro.IsReadOnly = False
                schema.Columns.Add(colvarAnoLectivoAreaParametro)

                Dim colvarOrdemArea As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarOrdemArea.ColumnName = "OrdemArea"
                colvarOrdemArea.DataType = DbType.Int32
                colvarOrdemArea.MaxLength = 0
                colvarOrdemArea.AutoIncrement = False
                colvarOrdemArea.IsNullable = True
                colvarOrdemArea.IsPrimaryKey = False
                colvarOrdemArea.IsForeignKey = False
                colvarOrdemArea.IsReadOnly = False
                schema.Columns.Add(colvarOrdemArea)

                ' From here on, the Schema property returns this stored definition instead of
                ' calling SetSQLProps again.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_AreaParametroCurriculoDisciplina",schema)
            End If 
        End Sub

        ''' <summary>
        ''' Returns a new SubSonic Query over this table. Going through Schema ensures the
        ''' definition exists even when no instance has been created.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region
		
		#Region "Props"
		  
		<XmlAttribute("Pk_AreaParametroCurriculoDisciplina")> _
        Public Property Pk_AreaParametroCurriculoDisciplina() As Integer
            Get
                ' The key column is not nullable, so it is read as a plain Integer and has no
                ' HasValue companion.
                Return GetColumnValue(Of Integer)(Columns.Pk_AreaParametroCurriculoDisciplina)
            End Get
            Set
                SetColumnValue(Columns.Pk_AreaParametroCurriculoDisciplina, Value)
            End Set
        End Property
		  
		<XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola() As Integer
            Get
                ' A null FK_Escola reads as 0, so this getter cannot tell a null apart from a
                ' stored zero; Fk_EscolaHasValue can. XmlSerializer reads this getter, and the
                ' HasValue flag is XmlIgnore, so a null is serialized as 0.
                Dim resultValueOfFk_Escola As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
                If Not resultValueOfFk_Escola Is Nothing then
                    Return resultValueOfFk_Escola.Value
                Else
                    Return 0
                End If
            End Get
            Set
                SetColumnValue(Columns.Fk_Escola, Value)
            End Set
         End Property

        ''' <summary>
        ''' Reports whether FK_Escola is non-null. Setting False stores null. Setting True keeps an
        ''' existing value and writes 0 only when the column was null. Example: with a null column,
        ''' Fk_Escola reads 0 and this flag reads False; after setting True, the column stores 0 and
        ''' the flag reads True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Escola) IsNot Nothing Then
                    Return true
                Else
                    Return false
                End If
            End Get
            Set
                ' The current value is read first so that setting True never overwrites a real
                ' value.
                Dim resultValueOfFk_Escola as Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
                If not Value Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf Value And resultValueOfFk_Escola is Nothing Then
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End Set
        End Property
		  
		<XmlAttribute("Codigo")> _
        Public Property Codigo() As String
            Get
                ' String columns simply return Nothing for null, so they need no placeholder and
                ' no HasValue companion.
                Return GetColumnValue(Of String)(Columns.Codigo)
            End Get
            Set
                SetColumnValue(Columns.Codigo, Value)
            End Set
        End Property
		  
		<XmlAttribute("AbreviaturaArea")> _
        Public Property AbreviaturaArea() As String
            Get
                Return GetColumnValue(Of String)(Columns.AbreviaturaArea)
            End Get
            Set
                SetColumnValue(Columns.AbreviaturaArea, Value)
            End Set
        End Property
		  
		<XmlAttribute("DescricaoArea")> _
        Public Property DescricaoArea() As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoArea)
            End Get
            Set
                SetColumnValue(Columns.DescricaoArea, Value)
            End Set
        End Property
		  
		<XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' Uses the same null handling as Fk_Escola, but the placeholder for a null date is
                ' 1 January 1900 instead of 0.
                Dim resultValueOfCreatedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not resultValueOfCreatedOn Is Nothing then
                    Return resultValueOfCreatedOn.Value
                Else
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set
                SetColumnValue(Columns.CreatedOn, Value)
            End Set
         End Property

        ''' <summary>
        ''' Follows the same rules as Fk_EscolaHasValue. Setting True on a null CreatedOn stores the
        ''' 1900-01-01 placeholder, and the row then holds that real date.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing Then
                    Return true
                Else
                    Return false
                End If
            End Get
            Set
                Dim resultValueOfCreatedOn as DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If not Value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf Value And resultValueOfCreatedOn is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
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
                ' ModifiedOn follows the CreatedOn pattern: a null value reads as 1 January 1900.
                Dim resultValueOfModifiedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not resultValueOfModifiedOn Is Nothing then
                    Return resultValueOfModifiedOn.Value
                Else
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set
                SetColumnValue(Columns.ModifiedOn, Value)
            End Set
         End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing Then
                    Return true
                Else
                    Return false
                End If
            End Get
            Set
                ' As with CreatedOnHasValue, setting True stores the 1900-01-01 placeholder only
                ' when ModifiedOn is null.
                Dim resultValueOfModifiedOn as DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If not Value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf Value And resultValueOfModifiedOn is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
		  
		<XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set
                SetColumnValue(Columns.ModifiedBy, Value)
            End Set
        End Property
		  
		<XmlAttribute("Fk_NivelEnsino")> _
        Public Property Fk_NivelEnsino() As Integer
            Get
                ' A null FK_NivelEnsino reads as 0; use Fk_NivelEnsinoHasValue to tell a null from
                ' a stored zero.
                Dim resultValueOfFk_NivelEnsino As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino)
                If Not resultValueOfFk_NivelEnsino Is Nothing then
                    Return resultValueOfFk_NivelEnsino.Value
                Else
                    Return 0
                End If
            End Get
            Set
                SetColumnValue(Columns.Fk_NivelEnsino, Value)
            End Set
         End Property

        <XmlIgnore()> _
        Public Property Fk_NivelEnsinoHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino) IsNot Nothing Then
                    Return true
                Else
                    Return false
                End If
            End Get
            Set
                Dim resultValueOfFk_NivelEnsino as Integer? = GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino)
                If not Value Then
                    SetColumnValue(Columns.Fk_NivelEnsino, Nothing)
                ElseIf Value And resultValueOfFk_NivelEnsino is Nothing Then
                    SetColumnValue(Columns.Fk_NivelEnsino, 0)
                End If
            End Set
        End Property
		  
		<XmlAttribute("AnoLectivoAreaParametro")> _
        Public Property AnoLectivoAreaParametro() As Integer
            Get
                ' A null AnoLectivoAreaParametro reads as 0; use the companion HasValue property
                ' to tell the two cases apart.
                Dim resultValueOfAnoLectivoAreaParametro As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivoAreaParametro)
                If Not resultValueOfAnoLectivoAreaParametro Is Nothing then
                    Return resultValueOfAnoLectivoAreaParametro.Value
                Else
                    Return 0
                End If
            End Get
            Set
                SetColumnValue(Columns.AnoLectivoAreaParametro, Value)
            End Set
         End Property

        <XmlIgnore()> _
        Public Property AnoLectivoAreaParametroHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.AnoLectivoAreaParametro) IsNot Nothing Then
                    Return true
                Else
                    Return false
                End If
            End Get
            Set
                Dim resultValueOfAnoLectivoAreaParametro as Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivoAreaParametro)
                If not Value Then
                    SetColumnValue(Columns.AnoLectivoAreaParametro, Nothing)
                ElseIf Value And resultValueOfAnoLectivoAreaParametro is Nothing Then
                    SetColumnValue(Columns.AnoLectivoAreaParametro, 0)
                End If
            End Set
        End Property
		  
		<XmlAttribute("OrdemArea")> _
        Public Property OrdemArea() As Integer
            Get
                ' A null OrdemArea reads as 0; OrdemAreaHasValue tells a null apart from a stored
                ' zero.
                Dim resultValueOfOrdemArea As Integer? = GetColumnValue(Of Integer?)(Columns.OrdemArea)
                If Not resultValueOfOrdemArea Is Nothing then
                    Return resultValueOfOrdemArea.Value
                Else
                    Return 0
                End If
            End Get
            Set
                SetColumnValue(Columns.OrdemArea, Value)
            End Set
         End Property

        <XmlIgnore()> _
        Public Property OrdemAreaHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.OrdemArea) IsNot Nothing Then
                    Return true
                Else
                    Return false
                End If
            End Get
            Set
                Dim resultValueOfOrdemArea as Integer? = GetColumnValue(Of Integer?)(Columns.OrdemArea)
                If not Value Then
                    SetColumnValue(Columns.OrdemArea, Nothing)
                ElseIf Value And resultValueOfOrdemArea is Nothing Then
                    SetColumnValue(Columns.OrdemArea, 0)
                End If
            End Set
        End Property
		
		
		#End Region
		
		#Region "Typed Columns"

        ''' <summary>
        ''' Each typed accessor looks up Schema.Columns by position, relying on the Add order in
        ''' GetTableSchema. Each call also forces the schema to be built if needed.
        ''' </summary>
        Public Shared ReadOnly Property Pk_AreaParametroCurriculoDisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property AbreviaturaAreaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoAreaColumn() As TableSchema.TableColumn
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

        Public Shared ReadOnly Property Fk_NivelEnsinoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoAreaParametroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property OrdemAreaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

#End Region
        #Region "Columns Struct"

        ''' <summary>
        ''' Holds the column names as stored in the table, for use with GetColumnValue,
        ''' SetColumnValue, LoadByParam and query conditions. They must match the ColumnName strings
        ''' in GetTableSchema exactly, including the upper-case PK_ and FK_ prefixes that differ
        ''' from the property names.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' Visual Basic requires a Structure to declare at least one instance member, and this
            ''' field provides it; all the column names below are Shared.
            ''' </summary>
            Dim x As integer
            Public Shared Pk_AreaParametroCurriculoDisciplina As String = "PK_AreaParametroCurriculoDisciplina"
            Public Shared Fk_Escola As String = "FK_Escola"
            Public Shared Codigo As String = "Codigo"
            Public Shared AbreviaturaArea As String = "AbreviaturaArea"
            Public Shared DescricaoArea As String = "DescricaoArea"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared Fk_NivelEnsino As String = "FK_NivelEnsino"
            Public Shared AnoLectivoAreaParametro As String = "AnoLectivoAreaParametro"
            Public Shared OrdemArea As String = "OrdemArea"
        End Structure

#End Region
		
		#Region "Public Methods"
		
		  
	    ''' <summary>
	    ''' Creates and saves a new row from the arguments. No key is passed because the database
	    ''' generates it. The integer and date parameters are not nullable, so every nullable column
	    ''' is written with a value; passing 0 or a date stores exactly that value rather than null.
	    ''' </summary>
	    Public Shared Sub Insert(varFk_Escola As Integer,varCodigo As String,varAbreviaturaArea As String,varDescricaoArea As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varFk_NivelEnsino As Integer,varAnoLectivoAreaParametro As Integer,varOrdemArea As Integer)
		    ' The parameterless constructor applies defaults and marks the item as new, so the
		    ' Save below performs an insert.
		    Dim item As New AreaParametroCurriculoDisciplina()
						
			item.Fk_Escola = varFk_Escola
			
			item.Codigo = varCodigo
			
			item.AbreviaturaArea = varAbreviaturaArea
			
			item.DescricaoArea = varDescricaoArea
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.Fk_NivelEnsino = varFk_NivelEnsino
				
			item.AnoLectivoAreaParametro = varAnoLectivoAreaParametro
			
			item.OrdemArea = varOrdemArea
			
	    
			' Save receives a user name. Inside an ASP.NET request it comes from the request's
			' user; with no HttpContext it comes from the thread's principal, so the method also
			' runs outside a web request.
			If Not (System.Web.HttpContext.Current Is Nothing) Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		  
		''' <summary>
		''' Writes to the existing row identified by varPk_AreaParametroCurriculoDisciplina without
		''' reading it first, so the caller supplies every column, including the audit ones. As with
		''' Insert, nullable columns cannot be set to null through this method.
		''' </summary>
		Public Shared Sub Update(varPk_AreaParametroCurriculoDisciplina As Integer,varFk_Escola As Integer,varCodigo As String,varAbreviaturaArea As String,varDescricaoArea As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varFk_NivelEnsino As Integer,varAnoLectivoAreaParametro As Integer,varOrdemArea As Integer)
		    Dim item As New AreaParametroCurriculoDisciplina()
			
				item.Pk_AreaParametroCurriculoDisciplina = varPk_AreaParametroCurriculoDisciplina
				
				item.Fk_Escola = varFk_Escola
				
				item.Codigo = varCodigo
				
				item.AbreviaturaArea = varAbreviaturaArea
				
				item.DescricaoArea = varDescricaoArea
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.Fk_NivelEnsino = varFk_NivelEnsino
				
				item.AnoLectivoAreaParametro = varAnoLectivoAreaParametro
				
				item.OrdemArea = varOrdemArea
				
			' A record built with the parameterless constructor is marked new. Clearing IsNew
			' makes Save update the row with this key instead of inserting a new one.
			item.IsNew = false
			
		    ' The user name is chosen the same way as in Insert.
		    If Not (System.Web.HttpContext.Current Is Nothing) Then
		  		item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		  	Else
	  			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		  	End If
		End Sub
		
		#End Region

	End Class
End Namespace
