' Maps one row of the dbo.R_Mod3DRERefeitorio table to a SubSonic active record, with one typed
' property for each column. The shared table description is built once by GetTableSchema, stored
' in the inherited BaseSchema and registered with the named data provider. Every constructor, the
' Schema accessor and the typed column accessors go through that description before touching data.
' Instance properties read and write values by the column names held in the Columns structure.
' They turn database NULL into 0 or 1900-01-01 and expose a separate HasValue flag for each
' nullable numeric or date column. The shared Insert and Update helpers fill a fresh instance from
' their arguments and save it under the current web or thread user name.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALSASE

	''' <summary>
	''' Active record class for the R_Mod3DRERefeitorio table.
	''' </summary>
	<Serializable()> _
	Public Class Mod3DRERefeitorio
		Inherits ActiveRecord(Of Mod3DRERefeitorio)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Default constructor for a brand-new row. The schema is built first so that SetDefaults
		''' has a table description to work against. MarkNew comes last, so a later Save treats the
		''' record as new and inserts it rather than updating it.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Builds a new row without the SetDefaults pass. When useDatabaseDefaults is True,
		''' ForceDefaults runs instead; when it is False, neither defaulting step runs and column
		''' values start unset. MarkNew still flags the record as new in both cases.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
	
		''' <summary>
		''' Called by the parameterless, key and column-value constructors. The Boolean constructor
		''' bypasses it and chooses between ForceDefaults and nothing.
		''' </summary>
		Private Sub InitSetDefaults()
		        SetDefaults()
		End Sub
	
		''' <summary>
		''' Loads an existing row by its primary key value. Defaults are applied first and then
		''' replaced by whatever LoadByKey reads. This constructor does not call MarkNew, unlike the
		''' two constructors for new rows.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
			
		''' <summary>
		''' Loads by an arbitrary column. columnName is expected to be one of the database names
		''' held in the Columns structure, for example Columns.Tipo, paired with the value to match.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor calls this first. Its only work is to make sure the shared table
		''' description exists before any column value is read or written.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
			
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema lazily when BaseSchema is still Nothing. This lets shared callers such
		''' as CreateQuery and the typed column accessors work before any instance has been
		''' constructed.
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
		''' Builds the table description once, guarded by the inherited IsSchemaInitialized flag.
		''' The order of the Columns.Add calls sets each column's index, and the typed column
		''' accessors further down read fixed indexes. For example, index 0 is the key, 1 is
		''' FK_Mod3DRE and 28 is PrimeiroCiclo_SD. Adding, removing or reordering a column here
		''' shifts every later index and breaks those accessors.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim tblSchema As TableSchema.Table = New TableSchema.Table("R_Mod3DRERefeitorio", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				' The table is bound to the provider named in the line above. The same provider
				' name is used in the AddSchema call at the end of this method.
				tblSchema.Columns = New TableSchema.TableColumnCollection()
				tblSchema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_Mod3DRERefeitorio As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarPk_Mod3DRERefeitorio.ColumnName = "PK_Mod3DRERefeitorio"
				colvarPk_Mod3DRERefeitorio.DataType = DbType.Int32
				colvarPk_Mod3DRERefeitorio.MaxLength = 0
				' AutoIncrement True means the database supplies the key on insert. This is why
				' Insert never assigns Pk_Mod3DRERefeitorio and only Update takes a key argument.
				colvarPk_Mod3DRERefeitorio.AutoIncrement = True
				colvarPk_Mod3DRERefeitorio.IsNullable = False
				colvarPk_Mod3DRERefeitorio.IsPrimaryKey = True
				colvarPk_Mod3DRERefeitorio.IsForeignKey = False
				colvarPk_Mod3DRERefeitorio.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarPk_Mod3DRERefeitorio)
				
				Dim colvarFk_Mod3DRE As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarFk_Mod3DRE.ColumnName = "FK_Mod3DRE"
				colvarFk_Mod3DRE.DataType = DbType.Int32
				colvarFk_Mod3DRE.MaxLength = 0
				colvarFk_Mod3DRE.AutoIncrement = False
				colvarFk_Mod3DRE.IsNullable = True
				colvarFk_Mod3DRE.IsPrimaryKey = False
				' Declared with IsForeignKey False, so the table description treats it as an
				' ordinary nullable integer despite its name.
				colvarFk_Mod3DRE.IsForeignKey = False
				colvarFk_Mod3DRE.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarFk_Mod3DRE)
				
				Dim colvarTipo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				' Nullable Int32. The Tipo property reports NULL as 0, and TipoHasValue tells the
				' two apart.
				colvarTipo.ColumnName = "Tipo"
				colvarTipo.DataType = DbType.Int32
				colvarTipo.MaxLength = 0
				colvarTipo.AutoIncrement = False
				colvarTipo.IsNullable = True
				colvarTipo.IsPrimaryKey = False
				colvarTipo.IsForeignKey = False
				colvarTipo.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarTipo)
				
				Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarDescricao.ColumnName = "Descricao"
				colvarDescricao.DataType = DbType.AnsiString
				' AnsiString with MaxLength 50 describes a non-Unicode text column of at most 50
				' characters. The Descricao property applies no length check of its own, so longer
				' strings reach the database as given.
				colvarDescricao.MaxLength = 50
				colvarDescricao.AutoIncrement = False
				colvarDescricao.IsNullable = True
				colvarDescricao.IsPrimaryKey = False
				colvarDescricao.IsForeignKey = False
				colvarDescricao.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarDescricao)
				
				' The Double columns from PreEscolar through OutrosUtentes (indexes 4 to 22) share
				' one shape: nullable, not a key, not read-only, and MaxLength 0 because a length
				' does not apply to a numeric type.
				Dim colvarPreEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarPreEscolar.ColumnName = "PreEscolar"
				colvarPreEscolar.DataType = DbType.Double
				colvarPreEscolar.MaxLength = 0
				colvarPreEscolar.AutoIncrement = False
				colvarPreEscolar.IsNullable = True
				colvarPreEscolar.IsPrimaryKey = False
				colvarPreEscolar.IsForeignKey = False
				colvarPreEscolar.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarPreEscolar)
				
				' PrimeiroCiclo sits at index 5, next to PreEscolar. Its _B and _SD counterparts
				' are added last, at 27 and 28, after the audit columns, so they are not adjacent
				' by index.
				Dim colvarPrimeiroCiclo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarPrimeiroCiclo.ColumnName = "PrimeiroCiclo"
				colvarPrimeiroCiclo.DataType = DbType.Double
				colvarPrimeiroCiclo.MaxLength = 0
				colvarPrimeiroCiclo.AutoIncrement = False
				colvarPrimeiroCiclo.IsNullable = True
				colvarPrimeiroCiclo.IsPrimaryKey = False
				colvarPrimeiroCiclo.IsForeignKey = False
				colvarPrimeiroCiclo.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarPrimeiroCiclo)
				
				' Ciclo2A, Ciclo2B and Ciclo2SD are three consecutive Double columns at indexes 6
				' to 8. The Ciclo3, Sec, POPHBasico and POPHSec groups that follow use the same A,
				' B, SD naming.
				Dim colvarCiclo2A As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCiclo2A.ColumnName = "Ciclo2A"
				colvarCiclo2A.DataType = DbType.Double
				colvarCiclo2A.MaxLength = 0
				colvarCiclo2A.AutoIncrement = False
				colvarCiclo2A.IsNullable = True
				colvarCiclo2A.IsPrimaryKey = False
				colvarCiclo2A.IsForeignKey = False
				colvarCiclo2A.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarCiclo2A)
				
				Dim colvarCiclo2B As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCiclo2B.ColumnName = "Ciclo2B"
				colvarCiclo2B.DataType = DbType.Double
				colvarCiclo2B.MaxLength = 0
				colvarCiclo2B.AutoIncrement = False
				colvarCiclo2B.IsNullable = True
				colvarCiclo2B.IsPrimaryKey = False
				colvarCiclo2B.IsForeignKey = False
				colvarCiclo2B.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarCiclo2B)
				
				Dim colvarCiclo2SD As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCiclo2SD.ColumnName = "Ciclo2SD"
				colvarCiclo2SD.DataType = DbType.Double
				colvarCiclo2SD.MaxLength = 0
				colvarCiclo2SD.AutoIncrement = False
				colvarCiclo2SD.IsNullable = True
				colvarCiclo2SD.IsPrimaryKey = False
				colvarCiclo2SD.IsForeignKey = False
				colvarCiclo2SD.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarCiclo2SD)
				
				Dim colvarCiclo3A As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCiclo3A.ColumnName = "Ciclo3A"
				colvarCiclo3A.DataType = DbType.Double
				colvarCiclo3A.MaxLength = 0
				colvarCiclo3A.AutoIncrement = False
				colvarCiclo3A.IsNullable = True
				colvarCiclo3A.IsPrimaryKey = False
				colvarCiclo3A.IsForeignKey = False
				colvarCiclo3A.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarCiclo3A)
				
				Dim colvarCiclo3B As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCiclo3B.ColumnName = "Ciclo3B"
				colvarCiclo3B.DataType = DbType.Double
				colvarCiclo3B.MaxLength = 0
				colvarCiclo3B.AutoIncrement = False
				colvarCiclo3B.IsNullable = True
				colvarCiclo3B.IsPrimaryKey = False
				colvarCiclo3B.IsForeignKey = False
				colvarCiclo3B.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarCiclo3B)
				
				Dim colvarCiclo3SD As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCiclo3SD.ColumnName = "Ciclo3SD"
				colvarCiclo3SD.DataType = DbType.Double
				colvarCiclo3SD.MaxLength = 0
				colvarCiclo3SD.AutoIncrement = False
				colvarCiclo3SD.IsNullable = True
				colvarCiclo3SD.IsPrimaryKey = False
				colvarCiclo3SD.IsForeignKey = False
				colvarCiclo3SD.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarCiclo3SD)
				
				' The Sec group takes indexes 12 to 14, directly after the Ciclo3 group.
				Dim colvarSecA As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarSecA.ColumnName = "SecA"
				colvarSecA.DataType = DbType.Double
				colvarSecA.MaxLength = 0
				colvarSecA.AutoIncrement = False
				colvarSecA.IsNullable = True
				colvarSecA.IsPrimaryKey = False
				colvarSecA.IsForeignKey = False
				colvarSecA.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarSecA)
				
				Dim colvarSecB As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarSecB.ColumnName = "SecB"
				colvarSecB.DataType = DbType.Double
				colvarSecB.MaxLength = 0
				colvarSecB.AutoIncrement = False
				colvarSecB.IsNullable = True
				colvarSecB.IsPrimaryKey = False
				colvarSecB.IsForeignKey = False
				colvarSecB.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarSecB)
				
				Dim colvarSecSD As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarSecSD.ColumnName = "SecSD"
				colvarSecSD.DataType = DbType.Double
				colvarSecSD.MaxLength = 0
				colvarSecSD.AutoIncrement = False
				colvarSecSD.IsNullable = True
				colvarSecSD.IsPrimaryKey = False
				colvarSecSD.IsForeignKey = False
				colvarSecSD.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarSecSD)
				
				' The POPHBasico group takes indexes 15 to 17 and POPHSec takes 18 to 20.
				Dim colvarPOPHBasicoA As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarPOPHBasicoA.ColumnName = "POPHBasicoA"
				colvarPOPHBasicoA.DataType = DbType.Double
				colvarPOPHBasicoA.MaxLength = 0
				colvarPOPHBasicoA.AutoIncrement = False
				colvarPOPHBasicoA.IsNullable = True
				colvarPOPHBasicoA.IsPrimaryKey = False
				colvarPOPHBasicoA.IsForeignKey = False
				colvarPOPHBasicoA.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarPOPHBasicoA)
				
				Dim colvarPOPHBasicoB As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarPOPHBasicoB.ColumnName = "POPHBasicoB"
				colvarPOPHBasicoB.DataType = DbType.Double
				colvarPOPHBasicoB.MaxLength = 0
				colvarPOPHBasicoB.AutoIncrement = False
				colvarPOPHBasicoB.IsNullable = True
				colvarPOPHBasicoB.IsPrimaryKey = False
				colvarPOPHBasicoB.IsForeignKey = False
				colvarPOPHBasicoB.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarPOPHBasicoB)
				
				Dim colvarPOPHBasicoSD As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarPOPHBasicoSD.ColumnName = "POPHBasicoSD"
				colvarPOPHBasicoSD.DataType = DbType.Double
				colvarPOPHBasicoSD.MaxLength = 0
				colvarPOPHBasicoSD.AutoIncrement = False
				colvarPOPHBasicoSD.IsNullable = True
				colvarPOPHBasicoSD.IsPrimaryKey = False
				colvarPOPHBasicoSD.IsForeignKey = False
				colvarPOPHBasicoSD.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarPOPHBasicoSD)
				
				Dim colvarPOPHSecA As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarPOPHSecA.ColumnName = "POPHSecA"
				colvarPOPHSecA.DataType = DbType.Double
				colvarPOPHSecA.MaxLength = 0
				colvarPOPHSecA.AutoIncrement = False
				colvarPOPHSecA.IsNullable = True
				colvarPOPHSecA.IsPrimaryKey = False
				colvarPOPHSecA.IsForeignKey = False
				colvarPOPHSecA.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarPOPHSecA)
				
				Dim colvarPOPHSecB As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarPOPHSecB.ColumnName = "POPHSecB"
				colvarPOPHSecB.DataType = DbType.Double
				colvarPOPHSecB.MaxLength = 0
				colvarPOPHSecB.AutoIncrement = False
				colvarPOPHSecB.IsNullable = True
				colvarPOPHSecB.IsPrimaryKey = False
				colvarPOPHSecB.IsForeignKey = False
				colvarPOPHSecB.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarPOPHSecB)
				
				Dim colvarPOPHSecSD As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarPOPHSecSD.ColumnName = "POPHSecSD"
				colvarPOPHSecSD.DataType = DbType.Double
				colvarPOPHSecSD.MaxLength = 0
				colvarPOPHSecSD.AutoIncrement = False
				colvarPOPHSecSD.IsNullable = True
				colvarPOPHSecSD.IsPrimaryKey = False
				colvarPOPHSecSD.IsForeignKey = False
				colvarPOPHSecSD.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarPOPHSecSD)
				
				' OutrosAlunos and OutrosUtentes close the run of Double columns at indexes 21 and
				' 22.
				Dim colvarOutrosAlunos As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarOutrosAlunos.ColumnName = "OutrosAlunos"
				colvarOutrosAlunos.DataType = DbType.Double
				colvarOutrosAlunos.MaxLength = 0
				colvarOutrosAlunos.AutoIncrement = False
				colvarOutrosAlunos.IsNullable = True
				colvarOutrosAlunos.IsPrimaryKey = False
				colvarOutrosAlunos.IsForeignKey = False
				colvarOutrosAlunos.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarOutrosAlunos)
				
				Dim colvarOutrosUtentes As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarOutrosUtentes.ColumnName = "OutrosUtentes"
				colvarOutrosUtentes.DataType = DbType.Double
				colvarOutrosUtentes.MaxLength = 0
				colvarOutrosUtentes.AutoIncrement = False
				colvarOutrosUtentes.IsNullable = True
				colvarOutrosUtentes.IsPrimaryKey = False
				colvarOutrosUtentes.IsForeignKey = False
				colvarOutrosUtentes.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarOutrosUtentes)
				
				' The four audit columns CreatedOn, CreatedBy, ModifiedOn and ModifiedBy take
				' indexes 23 to 26. All are nullable, and the DateTime properties report
				' 1900-01-01 when the stored value is NULL.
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
				' CreatedBy and ModifiedBy share the 50-character AnsiString shape of Descricao.
				' Insert and Update write them from their arguments, separately from the user name
				' they pass to Save.
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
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
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarModifiedBy)
				
				' Added after the audit columns, so PrimeiroCiclo_B gets index 27 even though its
				' name pairs it with PrimeiroCiclo at index 5.
				Dim colvarPrimeiroCiclo_B As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarPrimeiroCiclo_B.ColumnName = "PrimeiroCiclo_B"
				colvarPrimeiroCiclo_B.DataType = DbType.Double
				colvarPrimeiroCiclo_B.MaxLength = 0
				colvarPrimeiroCiclo_B.AutoIncrement = False
				colvarPrimeiroCiclo_B.IsNullable = True
				colvarPrimeiroCiclo_B.IsPrimaryKey = False
				colvarPrimeiroCiclo_B.IsForeignKey = False
				colvarPrimeiroCiclo_B.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarPrimeiroCiclo_B)
				
				Dim colvarPrimeiroCiclo_Sd As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				' The database name ends in upper-case SD, while the variable, property and
				' XmlAttribute spell it Sd. Columns.PrimeiroCiclo_Sd carries the upper-case
				' string, so property reads and writes use the database spelling.
				colvarPrimeiroCiclo_Sd.ColumnName = "PrimeiroCiclo_SD"
				colvarPrimeiroCiclo_Sd.DataType = DbType.Double
				colvarPrimeiroCiclo_Sd.MaxLength = 0
				colvarPrimeiroCiclo_Sd.AutoIncrement = False
				colvarPrimeiroCiclo_Sd.IsNullable = True
				colvarPrimeiroCiclo_Sd.IsPrimaryKey = False
				colvarPrimeiroCiclo_Sd.IsForeignKey = False
				colvarPrimeiroCiclo_Sd.IsReadOnly = False
					
				tblSchema.Columns.Add(colvarPrimeiroCiclo_Sd)
				
				' Once BaseSchema is set, the Schema property stops rebuilding, and the typed
				' column accessors read from this same instance.
				BaseSchema = tblSchema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGallerex").AddSchema("R_Mod3DRERefeitorio",tblSchema)
			End If
		End Sub
		
		''' <summary>
		''' Reading Schema first makes sure the table description exists before the query is built
		''' on it. Each call returns a new Query object.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' The key is read as a plain Integer with no NULL handling because the column is declared
		''' non-nullable. On a new record it holds whatever default the constructor left, since the
		''' database generates the real value.
		''' </summary>
		<XmlAttribute("Pk_Mod3DRERefeitorio")> _
		Public Property Pk_Mod3DRERefeitorio() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_Mod3DRERefeitorio)
			End Get
			Set
				SetColumnValue(Columns.Pk_Mod3DRERefeitorio, value)
			End Set
		End Property
		  
		''' <summary>
		''' The getter reports a NULL column as 0, so this property alone cannot tell a missing
		''' reference from a stored 0; Fk_Mod3DREHasValue can. The setter always stores a concrete
		''' Integer, so assigning here never produces NULL.
		''' </summary>
		<XmlAttribute("Fk_Mod3DRE")> _
		Public Property Fk_Mod3DRE() As Integer
			Get
				Dim obj As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Mod3DRE)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Fk_Mod3DRE, value)
			End Set
		End Property
		  
		''' <summary>
		''' Reads and controls NULL for FK_Mod3DRE. Setting it to False writes NULL. Setting it to
		''' True seeds 0 only when the column is currently NULL, and leaves an existing value such
		''' as 42 unchanged. XmlIgnore keeps it out of XML serialization, which already carries
		''' Fk_Mod3DRE.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_Mod3DREHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Mod3DRE) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.Fk_Mod3DRE, Nothing)
				Else
					' Inside this Else branch value is already True, so the test reduces to
					' whether the column is currently NULL. Every HasValue setter in this class
					' follows the same shape.
					If value And GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Mod3DRE) Is Nothing
						SetColumnValue(Columns.Fk_Mod3DRE, 0)
					 End If
				End If
			End Set 
		End Property
		    
		''' <summary>
		''' Same NULL-to-0 mapping as Fk_Mod3DRE. A NULL Tipo reads as 0, which looks the same as a
		''' stored 0 unless TipoHasValue is checked.
		''' </summary>
		<XmlAttribute("Tipo")> _
		Public Property Tipo() As Integer
			Get
				Dim obj As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Tipo)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Tipo, value)
			End Set
		End Property
		  
		''' <summary>
		''' Setting TipoHasValue to True on a row whose Tipo is NULL makes Tipo read 0 and the flag
		''' read True. Setting it to False afterwards restores NULL, and Tipo reads 0 again with the
		''' flag False.
		''' </summary>
		<XmlIgnore()> _
		Public Property TipoHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Tipo) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.Tipo, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Integer))(Columns.Tipo) Is Nothing
						SetColumnValue(Columns.Tipo, 0)
					 End If
				End If
			End Set 
		End Property
		    
		''' <summary>
		''' No substitute value is applied here, unlike the numeric and date properties. Whatever
		''' GetColumnValue yields for a NULL column reaches the caller, and there is no
		''' DescricaoHasValue companion.
		''' </summary>
		<XmlAttribute("Descricao")> _
		Public Property Descricao() As String
			Get
				Return GetColumnValue(Of String)(Columns.Descricao)
			End Get
			Set
				SetColumnValue(Columns.Descricao, value)
			End Set
		End Property
		  
		''' <summary>
		''' Double columns follow the integer pattern: the column is read as Nullable(Of Double) and
		''' NULL becomes 0. For example, a NULL PreEscolar reads 0 here and False from
		''' PreEscolarHasValue, while a stored 12.5 reads 12.5 and True.
		''' </summary>
		<XmlAttribute("PreEscolar")> _
		Public Property PreEscolar() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.PreEscolar)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.PreEscolar, value)
			End Set
		End Property
		  
		''' <summary>
		''' Example: PreEscolar holds 7.0. Setting this flag to True leaves 7.0 in place. Setting it
		''' to False stores NULL, after which PreEscolar reads 0 and the flag reads False.
		''' </summary>
		<XmlIgnore()> _
		Public Property PreEscolarHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.PreEscolar) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.PreEscolar, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.PreEscolar) Is Nothing
						SetColumnValue(Columns.PreEscolar, 0)
					 End If
				End If
			End Set 
		End Property
		    
		''' <summary>
		''' Backed by column index 5, the same column PrimeiroCicloColumn returns. PrimeiroCiclo_B
		''' and PrimeiroCiclo_Sd are separate properties near the end of this region.
		''' </summary>
		<XmlAttribute("PrimeiroCiclo")> _
		Public Property PrimeiroCiclo() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.PrimeiroCiclo)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.PrimeiroCiclo, value)
			End Set
		End Property
		  
		''' <summary>
		''' Clearing this flag affects only PrimeiroCiclo. PrimeiroCiclo_B and PrimeiroCiclo_Sd keep
		''' their own values and flags.
		''' </summary>
		<XmlIgnore()> _
		Public Property PrimeiroCicloHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.PrimeiroCiclo) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.PrimeiroCiclo, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.PrimeiroCiclo) Is Nothing
						SetColumnValue(Columns.PrimeiroCiclo, 0)
					 End If
				End If
			End Set 
		End Property
		    
		''' <summary>
		''' Reads through the name in Columns.Ciclo2A. Renaming the database column means changing
		''' that string, because every accessor for this value looks it up by name.
		''' </summary>
		<XmlAttribute("Ciclo2A")> _
		Public Property Ciclo2A() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Ciclo2A)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Ciclo2A, value)
			End Set
		End Property
		  
		''' <summary>
		''' Each HasValue getter reads the column again on every call instead of caching. It
		''' therefore reflects the latest SetColumnValue on this instance, including one made
		''' through the matching value property.
		''' </summary>
		<XmlIgnore()> _
		Public Property Ciclo2AHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Ciclo2A) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.Ciclo2A, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.Ciclo2A) Is Nothing
						SetColumnValue(Columns.Ciclo2A, 0)
					 End If
				End If
			End Set 
		End Property
		    
		''' <summary>
		''' Assigning any Double here, including 0, stores a concrete value. Only Ciclo2BHasValue =
		''' False puts NULL back.
		''' </summary>
		<XmlAttribute("Ciclo2B")> _
		Public Property Ciclo2B() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Ciclo2B)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Ciclo2B, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property Ciclo2BHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Ciclo2B) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.Ciclo2B, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.Ciclo2B) Is Nothing
						SetColumnValue(Columns.Ciclo2B, 0)
					 End If
				End If
			End Set 
		End Property
		    
		''' <summary>
		''' Because NULL reads as 0, sums over several of these properties count missing values as
		''' zero. For example, Ciclo2A 3, Ciclo2B NULL and Ciclo2SD 1 add up to 4.
		''' </summary>
		<XmlAttribute("Ciclo2SD")> _
		Public Property Ciclo2SD() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Ciclo2SD)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Ciclo2SD, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property Ciclo2SDHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Ciclo2SD) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.Ciclo2SD, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.Ciclo2SD) Is Nothing
						SetColumnValue(Columns.Ciclo2SD, 0)
					 End If
				End If
			End Set 
		End Property
		    
		''' <summary>
		''' Ciclo3A, Ciclo3B and Ciclo3SD are backed by schema indexes 9 to 11, matching
		''' Ciclo3AColumn through Ciclo3SDColumn.
		''' </summary>
		<XmlAttribute("Ciclo3A")> _
		Public Property Ciclo3A() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Ciclo3A)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Ciclo3A, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property Ciclo3AHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Ciclo3A) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.Ciclo3A, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.Ciclo3A) Is Nothing
						SetColumnValue(Columns.Ciclo3A, 0)
					 End If
				End If
			End Set 
		End Property
		    
		<XmlAttribute("Ciclo3B")> _
		Public Property Ciclo3B() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Ciclo3B)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Ciclo3B, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property Ciclo3BHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Ciclo3B) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.Ciclo3B, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.Ciclo3B) Is Nothing
						SetColumnValue(Columns.Ciclo3B, 0)
					 End If
				End If
			End Set 
		End Property
		    
		<XmlAttribute("Ciclo3SD")> _
		Public Property Ciclo3SD() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Ciclo3SD)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Ciclo3SD, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property Ciclo3SDHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Ciclo3SD) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.Ciclo3SD, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.Ciclo3SD) Is Nothing
						SetColumnValue(Columns.Ciclo3SD, 0)
					 End If
				End If
			End Set 
		End Property
		    
		''' <summary>
		''' The Sec group is backed by columns 12 to 14 and behaves exactly like the Ciclo groups
		''' for reads, writes and HasValue flags.
		''' </summary>
		<XmlAttribute("SecA")> _
		Public Property SecA() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SecA)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.SecA, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property SecAHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.SecA) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.SecA, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.SecA) Is Nothing
						SetColumnValue(Columns.SecA, 0)
					 End If
				End If
			End Set 
		End Property
		    
		<XmlAttribute("SecB")> _
		Public Property SecB() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SecB)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.SecB, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property SecBHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.SecB) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.SecB, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.SecB) Is Nothing
						SetColumnValue(Columns.SecB, 0)
					 End If
				End If
			End Set 
		End Property
		    
		<XmlAttribute("SecSD")> _
		Public Property SecSD() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SecSD)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.SecSD, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property SecSDHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.SecSD) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.SecSD, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.SecSD) Is Nothing
						SetColumnValue(Columns.SecSD, 0)
					 End If
				End If
			End Set 
		End Property
		    
		''' <summary>
		''' The POPHBasico and POPHSec groups (indexes 15 to 20) repeat the A, B, SD pattern with
		''' the same NULL-to-0 reads.
		''' </summary>
		<XmlAttribute("POPHBasicoA")> _
		Public Property POPHBasicoA() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.POPHBasicoA)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.POPHBasicoA, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property POPHBasicoAHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.POPHBasicoA) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.POPHBasicoA, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.POPHBasicoA) Is Nothing
						SetColumnValue(Columns.POPHBasicoA, 0)
					 End If
				End If
			End Set 
		End Property
		    
		<XmlAttribute("POPHBasicoB")> _
		Public Property POPHBasicoB() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.POPHBasicoB)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.POPHBasicoB, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property POPHBasicoBHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.POPHBasicoB) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.POPHBasicoB, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.POPHBasicoB) Is Nothing
						SetColumnValue(Columns.POPHBasicoB, 0)
					 End If
				End If
			End Set 
		End Property
		    
		<XmlAttribute("POPHBasicoSD")> _
		Public Property POPHBasicoSD() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.POPHBasicoSD)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.POPHBasicoSD, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property POPHBasicoSDHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.POPHBasicoSD) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.POPHBasicoSD, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.POPHBasicoSD) Is Nothing
						SetColumnValue(Columns.POPHBasicoSD, 0)
					 End If
				End If
			End Set 
		End Property
		    
		<XmlAttribute("POPHSecA")> _
		Public Property POPHSecA() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.POPHSecA)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.POPHSecA, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property POPHSecAHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.POPHSecA) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.POPHSecA, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.POPHSecA) Is Nothing
						SetColumnValue(Columns.POPHSecA, 0)
					 End If
				End If
			End Set 
		End Property
		    
		<XmlAttribute("POPHSecB")> _
		Public Property POPHSecB() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.POPHSecB)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.POPHSecB, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property POPHSecBHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.POPHSecB) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.POPHSecB, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.POPHSecB) Is Nothing
						SetColumnValue(Columns.POPHSecB, 0)
					 End If
				End If
			End Set 
		End Property
		    
		<XmlAttribute("POPHSecSD")> _
		Public Property POPHSecSD() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.POPHSecSD)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.POPHSecSD, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property POPHSecSDHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.POPHSecSD) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.POPHSecSD, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.POPHSecSD) Is Nothing
						SetColumnValue(Columns.POPHSecSD, 0)
					 End If
				End If
			End Set 
		End Property
		    
		''' <summary>
		''' The last two Double columns before the audit block, backed by indexes 21 and 22.
		''' </summary>
		<XmlAttribute("OutrosAlunos")> _
		Public Property OutrosAlunos() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.OutrosAlunos)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.OutrosAlunos, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property OutrosAlunosHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.OutrosAlunos) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.OutrosAlunos, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.OutrosAlunos) Is Nothing
						SetColumnValue(Columns.OutrosAlunos, 0)
					 End If
				End If
			End Set 
		End Property
		    
		<XmlAttribute("OutrosUtentes")> _
		Public Property OutrosUtentes() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.OutrosUtentes)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.OutrosUtentes, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property OutrosUtentesHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.OutrosUtentes) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.OutrosUtentes, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.OutrosUtentes) Is Nothing
						SetColumnValue(Columns.OutrosUtentes, 0)
					 End If
				End If
			End Set 
		End Property
		    
		''' <summary>
		''' NULL is reported as 1 January 1900 rather than DateTime.MinValue. Code that tests for an
		''' unset date must compare against that value or use CreatedOnHasValue. A non-NULL value is
		''' returned through the conversion from Nullable(Of DateTime) to DateTime.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim obj As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				' Is Nothing on a Nullable(Of DateTime) is True exactly when it holds no value,
				' which mirrors the HasValue test used by the numeric getters.
				If obj Is Nothing Then
					Return New DateTime(1900, 1, 1)
				Else
					Return obj
				End If
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		  
		''' <summary>
		''' Setting this to True on a NULL column seeds the same 1900-01-01 that the getter already
		''' reports. CreatedOn therefore reads the same date before and after, while the flag
		''' changes from False to True.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
						SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
					 End If
				End If
			End Set 
		End Property
		    
		''' <summary>
		''' Plain string accessor with no NULL substitute and no HasValue companion. Values go to
		''' the 50-character column declared in the schema as they are given.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		''' <summary>
		''' Uses the same 1900-01-01 substitute for NULL as CreatedOn.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim obj As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				If obj Is Nothing Then
					Return New DateTime(1900, 1, 1)
				Else
					Return obj
				End If
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		  
		''' <summary>
		''' Setting this to True seeds 1900-01-01 only when ModifiedOn is NULL. Setting it to False
		''' clears the column to NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
						SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
					 End If
				End If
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
		  
		''' <summary>
		''' Backed by index 27, one of the two columns added after the audit block. It uses the
		''' usual NULL-to-0 read.
		''' </summary>
		<XmlAttribute("PrimeiroCiclo_B")> _
		Public Property PrimeiroCiclo_B() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.PrimeiroCiclo_B)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.PrimeiroCiclo_B, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property PrimeiroCiclo_BHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.PrimeiroCiclo_B) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.PrimeiroCiclo_B, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.PrimeiroCiclo_B) Is Nothing
						SetColumnValue(Columns.PrimeiroCiclo_B, 0)
					 End If
				End If
			End Set 
		End Property
		    
		''' <summary>
		''' The property and XmlAttribute use Sd, while Columns.PrimeiroCiclo_Sd holds the database
		''' name PrimeiroCiclo_SD. Reads and writes therefore reach the upper-case column whatever
		''' the property is called.
		''' </summary>
		<XmlAttribute("PrimeiroCiclo_Sd")> _
		Public Property PrimeiroCiclo_Sd() As Double
			Get
				Dim obj As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.PrimeiroCiclo_Sd)
				If Not obj.HasValue Then
					Return 0
				Else
					Return obj.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.PrimeiroCiclo_Sd, value)
			End Set
		End Property
		  
		<XmlIgnore()> _
		Public Property PrimeiroCiclo_SdHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Double))(Columns.PrimeiroCiclo_Sd) IsNot Nothing 
			End Get
			Set
				If Not Value Then
					SetColumnValue(Columns.PrimeiroCiclo_Sd, Nothing)
				Else
					If value And GetColumnValue(Of System.Nullable(Of Double))(Columns.PrimeiroCiclo_Sd) Is Nothing
						SetColumnValue(Columns.PrimeiroCiclo_Sd, 0)
					 End If
				End If
			End Set 
		End Property
		    
		#End Region
		
	 
		#Region "ActiveRecord Support Methods"
		
		''' <summary>
		''' Creates and saves a new row from every column value except the key, which the database
		''' generates. The numeric and date parameters are non-nullable value types, so each
		''' nullable column receives a concrete value and never NULL. A caller that needs NULL must
		''' build an instance, clear the HasValue flags and save it directly.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Mod3DRE As Integer,ByVal varTipo As Integer,ByVal varDescricao As String,ByVal varPreEscolar As Double,ByVal varPrimeiroCiclo As Double,ByVal varCiclo2A As Double,ByVal varCiclo2B As Double,ByVal varCiclo2SD As Double,ByVal varCiclo3A As Double,ByVal varCiclo3B As Double,ByVal varCiclo3SD As Double,ByVal varSecA As Double,ByVal varSecB As Double,ByVal varSecSD As Double,ByVal varPOPHBasicoA As Double,ByVal varPOPHBasicoB As Double,ByVal varPOPHBasicoSD As Double,ByVal varPOPHSecA As Double,ByVal varPOPHSecB As Double,ByVal varPOPHSecSD As Double,ByVal varOutrosAlunos As Double,ByVal varOutrosUtentes As Double,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varPrimeiroCiclo_B As Double,ByVal varPrimeiroCiclo_Sd As Double)
		' The parameterless constructor applies defaults and marks the record new, so the Save at
		' the end inserts. Every default is then replaced by an argument.
		Dim item As New Mod3DRERefeitorio()
		
			item.Fk_Mod3DRE = varFk_Mod3DRE
			
			item.Tipo = varTipo
			
			item.Descricao = varDescricao
			
			item.PreEscolar = varPreEscolar
			
			item.PrimeiroCiclo = varPrimeiroCiclo
			
			item.Ciclo2A = varCiclo2A
			
			item.Ciclo2B = varCiclo2B
			
			item.Ciclo2SD = varCiclo2SD
			
			item.Ciclo3A = varCiclo3A
			
			item.Ciclo3B = varCiclo3B
			
			item.Ciclo3SD = varCiclo3SD
			
			item.SecA = varSecA
			
			item.SecB = varSecB
			
			item.SecSD = varSecSD
			
			item.POPHBasicoA = varPOPHBasicoA
			
			item.POPHBasicoB = varPOPHBasicoB
			
			item.POPHBasicoSD = varPOPHBasicoSD
			
			item.POPHSecA = varPOPHSecA
			
			item.POPHSecB = varPOPHSecB
			
			item.POPHSecSD = varPOPHSecSD
			
			item.OutrosAlunos = varOutrosAlunos
			
			item.OutrosUtentes = varOutrosUtentes
			
			' CreatedOn and the other audit fields are taken from the arguments like any other
			' column.
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.PrimeiroCiclo_B = varPrimeiroCiclo_B
			
			item.PrimeiroCiclo_Sd = varPrimeiroCiclo_Sd
			
		' Save receives a user name: the web request user when running under an HTTP context, and
		' the thread's current principal otherwise.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	''' <summary>
	''' Writes an existing row, identified by varPk_Mod3DRERefeitorio, without reading it first.
	''' Every column is supplied by the caller, so a field that should not change must still be
	''' passed with its current value. As with Insert, nullable columns receive concrete values and
	''' never NULL.
	''' </summary>
	Public Shared Sub Update(ByVal varPk_Mod3DRERefeitorio As Integer,ByVal varFk_Mod3DRE As Integer,ByVal varTipo As Integer,ByVal varDescricao As String,ByVal varPreEscolar As Double,ByVal varPrimeiroCiclo As Double,ByVal varCiclo2A As Double,ByVal varCiclo2B As Double,ByVal varCiclo2SD As Double,ByVal varCiclo3A As Double,ByVal varCiclo3B As Double,ByVal varCiclo3SD As Double,ByVal varSecA As Double,ByVal varSecB As Double,ByVal varSecSD As Double,ByVal varPOPHBasicoA As Double,ByVal varPOPHBasicoB As Double,ByVal varPOPHBasicoSD As Double,ByVal varPOPHSecA As Double,ByVal varPOPHSecB As Double,ByVal varPOPHSecSD As Double,ByVal varOutrosAlunos As Double,ByVal varOutrosUtentes As Double,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varPrimeiroCiclo_B As Double,ByVal varPrimeiroCiclo_Sd As Double)
		' Built with the parameterless constructor, so SetDefaults runs and MarkNew flags the
		' record new. IsNew is switched off below before saving.
		Dim item As New Mod3DRERefeitorio()
		
			' The key decides which row the save targets. It is the only argument Insert does not
			' take.
			item.Pk_Mod3DRERefeitorio = varPk_Mod3DRERefeitorio
			
			item.Fk_Mod3DRE = varFk_Mod3DRE
			
			item.Tipo = varTipo
			
			item.Descricao = varDescricao
			
			item.PreEscolar = varPreEscolar
			
			item.PrimeiroCiclo = varPrimeiroCiclo
			
			item.Ciclo2A = varCiclo2A
			
			item.Ciclo2B = varCiclo2B
			
			item.Ciclo2SD = varCiclo2SD
			
			item.Ciclo3A = varCiclo3A
			
			item.Ciclo3B = varCiclo3B
			
			item.Ciclo3SD = varCiclo3SD
			
			item.SecA = varSecA
			
			item.SecB = varSecB
			
			item.SecSD = varSecSD
			
			item.POPHBasicoA = varPOPHBasicoA
			
			item.POPHBasicoB = varPOPHBasicoB
			
			item.POPHBasicoSD = varPOPHBasicoSD
			
			item.POPHSecA = varPOPHSecA
			
			item.POPHSecB = varPOPHSecB
			
			item.POPHSecSD = varPOPHSecSD
			
			item.OutrosAlunos = varOutrosAlunos
			
			item.OutrosUtentes = varOutrosUtentes
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.PrimeiroCiclo_B = varPrimeiroCiclo_B
			
			item.PrimeiroCiclo_Sd = varPrimeiroCiclo_Sd
			
		' Without this line the record would still be flagged new by the constructor, and Save
		' would attempt an insert instead of updating the row with this key.
		item.IsNew = False
		' Same user-name choice as Insert: the HTTP context user when there is one, otherwise the
		' thread principal.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
		    #End Region
	    	
		#Region "Typed Columns"
		
		''' <summary>
		''' Returns column 0 of the shared schema. Each accessor in this region reads a fixed index,
		''' so the indexes must follow the Columns.Add order in GetTableSchema. Reading Schema
		''' builds the table description on first use.
		''' </summary>
		Public Shared ReadOnly Property Pk_Mod3DRERefeitorioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		''' <summary>
		''' Index 1, the second column added, FK_Mod3DRE.
		''' </summary>
		Public Shared ReadOnly Property Fk_Mod3DREColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		''' <summary>
		''' Index 4, the fifth column added and the first of the Double columns.
		''' </summary>
		Public Shared ReadOnly Property PreEscolarColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property PrimeiroCicloColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property Ciclo2AColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property Ciclo2BColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property Ciclo2SDColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property Ciclo3AColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property Ciclo3BColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property Ciclo3SDColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property SecAColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property SecBColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property SecSDColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property POPHBasicoAColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property POPHBasicoBColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property POPHBasicoSDColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property POPHSecAColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property
		
		Public Shared ReadOnly Property POPHSecBColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		
		Public Shared ReadOnly Property POPHSecSDColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property
		
		Public Shared ReadOnly Property OutrosAlunosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(21)
			End Get
		End Property
		
		Public Shared ReadOnly Property OutrosUtentesColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(22)
			End Get
		End Property
		
		''' <summary>
		''' Index 23 starts the audit columns, which run to ModifiedBy at 26.
		''' </summary>
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(23)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(24)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(25)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(26)
			End Get
		End Property
		
		''' <summary>
		''' Indexes 27 and 28 are the two columns added last, after the audit block.
		''' </summary>
		Public Shared ReadOnly Property PrimeiroCiclo_BColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(27)
			End Get
		End Property
		
		''' <summary>
		''' The last index in the schema. Any column appended to GetTableSchema would take index 29.
		''' </summary>
		Public Shared ReadOnly Property PrimeiroCiclo_SdColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(28)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names as shared strings. The property accessors pass these to
		''' GetColumnValue and SetColumnValue, so each must match the ColumnName set for the same
		''' column in GetTableSchema.
		''' </summary>
		Public Structure Columns
			
				''' <summary>
				''' This is the structure's only instance member, which the language requires
				''' because every other field is Shared.
				''' </summary>
				Dim x As Integer
				Public Shared Pk_Mod3DRERefeitorio As String = "PK_Mod3DRERefeitorio"
				Public Shared Fk_Mod3DRE As String = "FK_Mod3DRE"
				Public Shared Tipo As String = "Tipo"
				Public Shared Descricao As String = "Descricao"
				Public Shared PreEscolar As String = "PreEscolar"
				Public Shared PrimeiroCiclo As String = "PrimeiroCiclo"
				Public Shared Ciclo2A As String = "Ciclo2A"
				Public Shared Ciclo2B As String = "Ciclo2B"
				Public Shared Ciclo2SD As String = "Ciclo2SD"
				Public Shared Ciclo3A As String = "Ciclo3A"
				Public Shared Ciclo3B As String = "Ciclo3B"
				Public Shared Ciclo3SD As String = "Ciclo3SD"
				Public Shared SecA As String = "SecA"
				Public Shared SecB As String = "SecB"
				Public Shared SecSD As String = "SecSD"
				Public Shared POPHBasicoA As String = "POPHBasicoA"
				Public Shared POPHBasicoB As String = "POPHBasicoB"
				Public Shared POPHBasicoSD As String = "POPHBasicoSD"
				Public Shared POPHSecA As String = "POPHSecA"
				Public Shared POPHSecB As String = "POPHSecB"
				Public Shared POPHSecSD As String = "POPHSecSD"
				Public Shared OutrosAlunos As String = "OutrosAlunos"
				Public Shared OutrosUtentes As String = "OutrosUtentes"
				Public Shared CreatedOn As String = "CreatedOn"
				Public Shared CreatedBy As String = "CreatedBy"
				Public Shared ModifiedOn As String = "ModifiedOn"
				Public Shared ModifiedBy As String = "ModifiedBy"
				Public Shared PrimeiroCiclo_B As String = "PrimeiroCiclo_B"
				''' <summary>
				''' Upper-case SD here, unlike the member name. This string is the one the property
				''' accessors use for the column.
				''' </summary>
				Public Shared PrimeiroCiclo_Sd As String = "PrimeiroCiclo_SD"
			
		End Structure
		#End Region
		
	End Class
	
End Namespace
