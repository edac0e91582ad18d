' Maps one row of the dbo table P_ProfessorSintesesAvaliacaoIntercalar, reached through the
' provider named SubSonicProviderEnsinoBasico, onto a SubSonic ActiveRecord. Every constructor
' first calls SetSQLProps, which builds the table schema once and registers it before defaults are
' applied or a row is loaded; the shared Schema property does the same lazily for code that has no
' instance. Nullable columns are exposed as plain values that fall back to 0, False or a fixed
' DateTime, with a companion HasValue property to read or force the NULL state. The shared Insert
' and Update build a record from arguments and save it under the current web or thread identity.
' The typed column properties index Schema.Columns by position, so they depend on the order in
' which GetTableSchema adds columns.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization


Imports SubSonic
Imports SubSonic.Utilities
' ReSharper disable CheckNamespace

Namespace LorroTix.DALENSINOBASICO
' ReSharper restore CheckNamespace
	
    <Serializable()> _
    Public Class ProfessorSintesesAvaliacaoIntercalar
        Inherits ActiveRecord(Of ProfessorSintesesAvaliacaoIntercalar)
		
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Schema setup must run before SetDefaults so the column definitions exist when defaults
		''' are applied; MarkNew then flags the record so a later Save inserts a row instead of
		''' updating one.
		''' </summary>
		Public Sub New()
		  SetSQLProps()
          InitSetDefaults()
          MarkNew
        End Sub
        
		''' <summary>
		''' With True, ForceDefaults applies the database defaults; with False, no defaults are
		''' applied at all, unlike the parameterless constructor, which always runs SetDefaults.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			SetSQLProps()
			if useDatabaseDefaults then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
        
		''' <summary>
		''' Private wrapper so every constructor that wants defaults goes through one call.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
	
		''' <summary>
		''' Loads the row whose primary key equals keyID; the schema is set up first so the key
		''' column is known before LoadByKey runs.
		''' </summary>
		Public Sub New(keyID As Object)
		   SetSQLProps
		   InitSetDefaults
		   LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' Loads the row whose columnName equals columnValue; columnName is a database column name
		''' such as those held in the Columns structure.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
		
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Only delegates to GetTableSchema, whose IsSchemaInitialized guard makes repeated calls
		''' from every constructor cheap after the first one.
		''' </summary>
		Protected Shared Sub SetSQLProps()
		
			GetTableSchema()
		End Sub
		#End Region	
		
		#Region "Schema Accessor"
		
		''' <summary>
		''' Builds the schema on first access when BaseSchema is still Nothing, so shared members
		''' such as CreateQuery and the typed column properties work before any instance is
		''' constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Runs the full column setup only while IsSchemaInitialized is false. It finishes by
		''' storing the table in BaseSchema and registering it with the provider under the table
		''' name, so later lookups by that name resolve to these definitions.
		''' </summary>
		Private Shared Sub GetTableSchema()
		
			If Not IsSchemaInitialized Then
			
				' The provider is looked up by name, so this string must match a configured
				' SubSonic provider or the schema cannot be created.
				Dim schema As New TableSchema.Table("P_ProfessorSintesesAvaliacaoIntercalar", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				
				schema.Columns = New TableSchema.TableColumnCollection

				schema.SchemaName = "dbo"
			
				' This is the only column marked AutoIncrement and primary key: the database
				' assigns its value on insert, which is why Insert takes no key argument and
				' Update needs one.
				Dim colvarPkProfessorSinteseAvaliacaoIntercalar As New TableSchema.TableColumn(schema)
				colvarPkProfessorSinteseAvaliacaoIntercalar.ColumnName = "PK_ProfessorSinteseAvaliacaoIntercalar"
				colvarPkProfessorSinteseAvaliacaoIntercalar.DataType = DbType.Int32
				colvarPkProfessorSinteseAvaliacaoIntercalar.MaxLength = 0
				colvarPkProfessorSinteseAvaliacaoIntercalar.AutoIncrement = true
				colvarPkProfessorSinteseAvaliacaoIntercalar.IsNullable = False
				colvarPkProfessorSinteseAvaliacaoIntercalar.IsPrimaryKey = true
				colvarPkProfessorSinteseAvaliacaoIntercalar.IsForeignKey = False
				colvarPkProfessorSinteseAvaliacaoIntercalar.IsReadOnly = False
				schema.Columns.Add(colvarPkProfessorSinteseAvaliacaoIntercalar)
				
				' Declared as a nullable Int32 with IsForeignKey False, so the schema records no
				' relation to another table despite the column name.
				Dim colvarFkParametroCurriculoDisciplina As New TableSchema.TableColumn(schema)
				colvarFkParametroCurriculoDisciplina.ColumnName = "FK_ParametroCurriculoDisciplina"
				colvarFkParametroCurriculoDisciplina.DataType = DbType.Int32
				colvarFkParametroCurriculoDisciplina.MaxLength = 0
				colvarFkParametroCurriculoDisciplina.AutoIncrement = false
				colvarFkParametroCurriculoDisciplina.IsNullable = true
				colvarFkParametroCurriculoDisciplina.IsPrimaryKey = false
				colvarFkParametroCurriculoDisciplina.IsForeignKey = False
				colvarFkParametroCurriculoDisciplina.IsReadOnly = False
				schema.Columns.Add(colvarFkParametroCurriculoDisciplina)
				
				Dim colvarFkAvaliacao As New TableSchema.TableColumn(schema)
				colvarFkAvaliacao.ColumnName = "FK_Avaliacao"
				colvarFkAvaliacao.DataType = DbType.Int32
				colvarFkAvaliacao.MaxLength = 0
				colvarFkAvaliacao.AutoIncrement = false
				colvarFkAvaliacao.IsNullable = true
				colvarFkAvaliacao.IsPrimaryKey = false
				colvarFkAvaliacao.IsForeignKey = False
				colvarFkAvaliacao.IsReadOnly = False
				schema.Columns.Add(colvarFkAvaliacao)
				
				Dim colvarFkLinhaMatriculaNotasIntercalares As New TableSchema.TableColumn(schema)
				colvarFkLinhaMatriculaNotasIntercalares.ColumnName = "FK_LinhaMatriculaNotasIntercalares"
				colvarFkLinhaMatriculaNotasIntercalares.DataType = DbType.Int32
				colvarFkLinhaMatriculaNotasIntercalares.MaxLength = 0
				colvarFkLinhaMatriculaNotasIntercalares.AutoIncrement = false
				colvarFkLinhaMatriculaNotasIntercalares.IsNullable = true
				colvarFkLinhaMatriculaNotasIntercalares.IsPrimaryKey = false
				colvarFkLinhaMatriculaNotasIntercalares.IsForeignKey = False
				colvarFkLinhaMatriculaNotasIntercalares.IsReadOnly = False
				schema.Columns.Add(colvarFkLinhaMatriculaNotasIntercalares)
				
				Dim colvarPeriodo As New TableSchema.TableColumn(schema)
				colvarPeriodo.ColumnName = "Periodo"
				colvarPeriodo.DataType = DbType.Int32
				colvarPeriodo.MaxLength = 0
				colvarPeriodo.AutoIncrement = false
				colvarPeriodo.IsNullable = true
				colvarPeriodo.IsPrimaryKey = false
				colvarPeriodo.IsForeignKey = False
				colvarPeriodo.IsReadOnly = False
				schema.Columns.Add(colvarPeriodo)
				
				' Nullable DateTime; the property getter below turns NULL into a fixed fallback
				' date rather than returning Nothing.
				Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schema.Columns.Add(colvarCreatedOn)
				
				' AnsiString maps to a non-Unicode string column; MaxLength 50 is the declared
				' width used for parameters.
				Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schema.Columns.Add(colvarModifiedBy)
				
				' Nota is stored as text up to 50 characters, not as a number, so any numeric
				' comparison must be done by the caller.
				Dim colvarNota As New TableSchema.TableColumn(schema)
				colvarNota.ColumnName = "Nota"
				colvarNota.DataType = DbType.AnsiString
				colvarNota.MaxLength = 50
				colvarNota.AutoIncrement = false
				colvarNota.IsNullable = true
				colvarNota.IsPrimaryKey = false
				colvarNota.IsForeignKey = False
				colvarNota.IsReadOnly = False
				schema.Columns.Add(colvarNota)
				
				Dim colvarNotaDescricao As New TableSchema.TableColumn(schema)
				colvarNotaDescricao.ColumnName = "NotaDescricao"
				colvarNotaDescricao.DataType = DbType.AnsiString
				colvarNotaDescricao.MaxLength = 250
				colvarNotaDescricao.AutoIncrement = false
				colvarNotaDescricao.IsNullable = true
				colvarNotaDescricao.IsPrimaryKey = false
				colvarNotaDescricao.IsForeignKey = False
				colvarNotaDescricao.IsReadOnly = False
				schema.Columns.Add(colvarNotaDescricao)
				
				' Boolean column that may be NULL; the NotaPositiva property reads NULL as False.
				Dim colvarNotaPositiva As New TableSchema.TableColumn(schema)
				colvarNotaPositiva.ColumnName = "NotaPositiva"
				colvarNotaPositiva.DataType = DbType.Boolean
				colvarNotaPositiva.MaxLength = 0
				colvarNotaPositiva.AutoIncrement = false
				colvarNotaPositiva.IsNullable = true
				colvarNotaPositiva.IsPrimaryKey = false
				colvarNotaPositiva.IsForeignKey = False
				colvarNotaPositiva.IsReadOnly = False
				schema.Columns.Add(colvarNotaPositiva)
				
				Dim colvarAppItem As New TableSchema.TableColumn(schema)
				colvarAppItem.ColumnName = "AppItem"
				colvarAppItem.DataType = DbType.Int32
				colvarAppItem.MaxLength = 0
				colvarAppItem.AutoIncrement = false
				colvarAppItem.IsNullable = true
				colvarAppItem.IsPrimaryKey = false
				colvarAppItem.IsForeignKey = False
				colvarAppItem.IsReadOnly = False
				schema.Columns.Add(colvarAppItem)
				
				' Sintese is the widest text column, at 2000 characters, and is added last, which
				' makes it index 13 for SinteseColumn.
				Dim colvarSintese As New TableSchema.TableColumn(schema)
				colvarSintese.ColumnName = "Sintese"
				colvarSintese.DataType = DbType.AnsiString
				colvarSintese.MaxLength = 2000
				colvarSintese.AutoIncrement = false
				colvarSintese.IsNullable = true
				colvarSintese.IsPrimaryKey = false
				colvarSintese.IsForeignKey = False
				colvarSintese.IsReadOnly = False
				schema.Columns.Add(colvarSintese)
				
				' BaseSchema is assigned only after all fourteen columns are added, so the Schema
				' property never returns a partly built table.
				BaseSchema = schema
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_ProfessorSintesesAvaliacaoIntercalar",schema)
			End If
		End Sub
		
		''' <summary>
		''' Returns a query over this table built from the lazily initialised Schema.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' The primary key is non-nullable, so it is read directly as Integer with no HasValue
		''' companion.
		''' </summary>
		<XmlAttribute("Pk_ProfessorSinteseAvaliacaoIntercalar")>
		Public Property Pk_ProfessorSinteseAvaliacaoIntercalar As Integer
			Get
				Return GetColumnValue(Of Integer)(ProfessorSintesesAvaliacaoIntercalar.Columns.Pk_ProfessorSinteseAvaliacaoIntercalar)
			End Get
			Set
				SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.Pk_ProfessorSinteseAvaliacaoIntercalar, Value)
			End Set
		End Property
		
		''' <summary>
		''' A NULL column reads as 0 through GetValueOrDefault, so 0 and NULL look the same here;
		''' use Fk_ParametroCurriculoDisciplinaHasValue to tell them apart.
		''' </summary>
		<XmlAttribute("Fk_ParametroCurriculoDisciplina")>
		Public Property Fk_ParametroCurriculoDisciplina As Integer
			Get
				Return GetColumnValue(Of Integer?)(ProfessorSintesesAvaliacaoIntercalar.Columns.Fk_ParametroCurriculoDisciplina).GetValueOrDefault(0)
			End Get
			Set
				SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.Fk_ParametroCurriculoDisciplina, value)
			End Set
		End Property
	
		
		''' <summary>
		''' Getter reports whether the column is non-NULL. Setter: False writes Nothing (NULL); True
		''' writes 0 only when the column is currently NULL, otherwise it keeps the value. Example:
		''' NULL then True gives 0; 7 then True stays 7; 7 then False gives NULL.
		''' </summary>
		<XmlIgnore()>
		Public Property Fk_ParametroCurriculoDisciplinaHasValue As Boolean
			Get
				Return GetColumnValue(Of Integer?)(ProfessorSintesesAvaliacaoIntercalar.Columns.Fk_ParametroCurriculoDisciplina).HasValue()
			End Get
			Set
				Dim oldValue = GetColumnValue(Of Integer?)(ProfessorSintesesAvaliacaoIntercalar.Columns.Fk_ParametroCurriculoDisciplina)
				If Not (Value) Then
					Me.SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.Fk_ParametroCurriculoDisciplina, Nothing)
				ElseIf (Value And oldValue Is Nothing) Then
					Me.SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.Fk_ParametroCurriculoDisciplina, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Same scheme as Fk_ParametroCurriculoDisciplina: NULL reads as 0.
		''' </summary>
		<XmlAttribute("Fk_Avaliacao")>
		Public Property Fk_Avaliacao As Integer
			Get
				Return GetColumnValue(Of Integer?)(ProfessorSintesesAvaliacaoIntercalar.Columns.Fk_Avaliacao).GetValueOrDefault(0)
			End Get
			Set
				SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.Fk_Avaliacao, value)
			End Set
		End Property
	
		
		''' <summary>
		''' False clears to NULL; True on a NULL column writes 0 and keeps any existing value.
		''' </summary>
		<XmlIgnore()>
		Public Property Fk_AvaliacaoHasValue As Boolean
			Get
				Return GetColumnValue(Of Integer?)(ProfessorSintesesAvaliacaoIntercalar.Columns.Fk_Avaliacao).HasValue()
			End Get
			Set
				Dim oldValue = GetColumnValue(Of Integer?)(ProfessorSintesesAvaliacaoIntercalar.Columns.Fk_Avaliacao)
				If Not (Value) Then
					Me.SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.Fk_Avaliacao, Nothing)
				ElseIf (Value And oldValue Is Nothing) Then
					Me.SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.Fk_Avaliacao, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0; pair with Fk_LinhaMatriculaNotasIntercalaresHasValue to detect NULL.
		''' </summary>
		<XmlAttribute("Fk_LinhaMatriculaNotasIntercalares")>
		Public Property Fk_LinhaMatriculaNotasIntercalares As Integer
			Get
				Return GetColumnValue(Of Integer?)(ProfessorSintesesAvaliacaoIntercalar.Columns.Fk_LinhaMatriculaNotasIntercalares).GetValueOrDefault(0)
			End Get
			Set
				SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.Fk_LinhaMatriculaNotasIntercalares, value)
			End Set
		End Property
	
		
		<XmlIgnore()>
		Public Property Fk_LinhaMatriculaNotasIntercalaresHasValue As Boolean
			Get
				Return GetColumnValue(Of Integer?)(ProfessorSintesesAvaliacaoIntercalar.Columns.Fk_LinhaMatriculaNotasIntercalares).HasValue()
			End Get
			Set
				Dim oldValue = GetColumnValue(Of Integer?)(ProfessorSintesesAvaliacaoIntercalar.Columns.Fk_LinhaMatriculaNotasIntercalares)
				If Not (Value) Then
					Me.SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.Fk_LinhaMatriculaNotasIntercalares, Nothing)
				ElseIf (Value And oldValue Is Nothing) Then
					Me.SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.Fk_LinhaMatriculaNotasIntercalares, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Periodo is a nullable Int32 read as 0 when NULL, so a stored 0 and a missing value
		''' cannot be told apart through this property.
		''' </summary>
		<XmlAttribute("Periodo")>
		Public Property Periodo As Integer
			Get
				Return GetColumnValue(Of Integer?)(ProfessorSintesesAvaliacaoIntercalar.Columns.Periodo).GetValueOrDefault(0)
			End Get
			Set
				SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.Periodo, value)
			End Set
		End Property
	
		
		''' <summary>
		''' True on a NULL Periodo writes 0; False writes NULL.
		''' </summary>
		<XmlIgnore()>
		Public Property PeriodoHasValue As Boolean
			Get
				Return GetColumnValue(Of Integer?)(ProfessorSintesesAvaliacaoIntercalar.Columns.Periodo).HasValue()
			End Get
			Set
				Dim oldValue = GetColumnValue(Of Integer?)(ProfessorSintesesAvaliacaoIntercalar.Columns.Periodo)
				If Not (Value) Then
					Me.SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.Periodo, Nothing)
				ElseIf (Value And oldValue Is Nothing) Then
					Me.SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.Periodo, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' A NULL CreatedOn reads as the fixed fallback DateTime built in the getter instead of
		''' Nothing or DateTime.MinValue.
		''' </summary>
		<XmlAttribute("CreatedOn")>
		Public Property CreatedOn As DateTime
			Get
				Return GetColumnValue(Of DateTime?)(ProfessorSintesesAvaliacaoIntercalar.Columns.CreatedOn).GetValueOrDefault(New DateTime(1900,1,1))
			End Get
			Set
				SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.CreatedOn, Value)
			End Set
		End Property
	
		
		''' <summary>
		''' Setting True on a NULL column writes that same fallback DateTime, so the getter's result
		''' does not change but the column stops being NULL; False writes NULL.
		''' </summary>
		<XmlIgnore()>
		Public Property CreatedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(ProfessorSintesesAvaliacaoIntercalar.Columns.CreatedOn).HasValue()
			End Get
			Set
				Dim oldValue = GetColumnValue(Of DateTime?)(ProfessorSintesesAvaliacaoIntercalar.Columns.CreatedOn)
				If Not (Value) Then
					Me.SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.CreatedOn, Nothing)
				ElseIf (Value And oldValue Is Nothing) Then
					Me.SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.CreatedOn, New DateTime(1900,1,1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' String columns are read directly and return Nothing for NULL, so they need no HasValue
		''' companion.
		''' </summary>
		<XmlAttribute("CreatedBy")>
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(ProfessorSintesesAvaliacaoIntercalar.Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.CreatedBy, Value)
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as the same fixed fallback DateTime used by CreatedOn.
		''' </summary>
		<XmlAttribute("ModifiedOn")>
		Public Property ModifiedOn As DateTime
			Get
				Return GetColumnValue(Of DateTime?)(ProfessorSintesesAvaliacaoIntercalar.Columns.ModifiedOn).GetValueOrDefault(New DateTime(1900,1,1))
			End Get
			Set
				SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.ModifiedOn, Value)
			End Set
		End Property
	
		
		''' <summary>
		''' True on a NULL ModifiedOn writes the fallback DateTime; an existing value is kept.
		''' </summary>
		<XmlIgnore()>
		Public Property ModifiedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(ProfessorSintesesAvaliacaoIntercalar.Columns.ModifiedOn).HasValue()
			End Get
			Set
				Dim oldValue = GetColumnValue(Of DateTime?)(ProfessorSintesesAvaliacaoIntercalar.Columns.ModifiedOn)
				If Not (Value) Then
					Me.SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.ModifiedOn, Nothing)
				ElseIf (Value And oldValue Is Nothing) Then
					Me.SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.ModifiedOn, New DateTime(1900,1,1))
				End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")>
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(ProfessorSintesesAvaliacaoIntercalar.Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.ModifiedBy, Value)
			End Set
		End Property
		
		''' <summary>
		''' Returns Nothing when the column is NULL.
		''' </summary>
		<XmlAttribute("Nota")>
		Public Property Nota As String
			Get
				Return GetColumnValue(Of String)(ProfessorSintesesAvaliacaoIntercalar.Columns.Nota)
			End Get
			Set
				SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.Nota, Value)
			End Set
		End Property
		
		<XmlAttribute("NotaDescricao")>
		Public Property NotaDescricao As String
			Get
				Return GetColumnValue(Of String)(ProfessorSintesesAvaliacaoIntercalar.Columns.NotaDescricao)
			End Get
			Set
				SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.NotaDescricao, Value)
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as False, the same value as a stored False.
		''' </summary>
		<XmlAttribute("NotaPositiva")>
		Public Property NotaPositiva As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(ProfessorSintesesAvaliacaoIntercalar.Columns.NotaPositiva).GetValueOrDefault(False)
			End Get
			Set
				SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.NotaPositiva, Value)
			End Set
		End Property
	
		
		''' <summary>
		''' True on a NULL column writes False, so NotaPositiva reads the same before and after, but
		''' the column is now non-NULL.
		''' </summary>
		<XmlIgnore()>
		Public Property NotaPositivaHasValue As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(ProfessorSintesesAvaliacaoIntercalar.Columns.NotaPositiva).HasValue()
			End Get
			Set
				Dim oldValue = GetColumnValue(Of Boolean?)(ProfessorSintesesAvaliacaoIntercalar.Columns.NotaPositiva)
				If Not (Value) Then
					Me.SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.NotaPositiva, Nothing)
				ElseIf (Value And oldValue Is Nothing) Then
					Me.SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.NotaPositiva, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0 via GetValueOrDefault.
		''' </summary>
		<XmlAttribute("AppItem")>
		Public Property AppItem As Integer
			Get
				Return GetColumnValue(Of Integer?)(ProfessorSintesesAvaliacaoIntercalar.Columns.AppItem).GetValueOrDefault(0)
			End Get
			Set
				SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.AppItem, value)
			End Set
		End Property
	
		
		''' <summary>
		''' False writes NULL; True on a NULL AppItem writes 0.
		''' </summary>
		<XmlIgnore()>
		Public Property AppItemHasValue As Boolean
			Get
				Return GetColumnValue(Of Integer?)(ProfessorSintesesAvaliacaoIntercalar.Columns.AppItem).HasValue()
			End Get
			Set
				Dim oldValue = GetColumnValue(Of Integer?)(ProfessorSintesesAvaliacaoIntercalar.Columns.AppItem)
				If Not (Value) Then
					Me.SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.AppItem, Nothing)
				ElseIf (Value And oldValue Is Nothing) Then
					Me.SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.AppItem, 0)
				End If
			End Set
		End Property
		
		#End Region
		
		#Region "Shared Insert"
		
		''' <summary>
		''' Builds a new record through the parameterless constructor, which marks it new, so Save
		''' inserts and the database assigns the auto-increment key. Sintese is not among the
		''' arguments and is never assigned here.
		''' </summary>
		Public Shared Sub Insert(varFk_ParametroCurriculoDisciplina As Integer,varFk_Avaliacao As Integer,varFk_LinhaMatriculaNotasIntercalares As Integer,varPeriodo As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varNota As String,varNotaDescricao As String,varNotaPositiva As Boolean,varAppItem As Integer)
			Dim item As New ProfessorSintesesAvaliacaoIntercalar()
			
			item.Fk_ParametroCurriculoDisciplina = varFk_ParametroCurriculoDisciplina
			
			item.Fk_Avaliacao = varFk_Avaliacao
			
			item.Fk_LinhaMatriculaNotasIntercalares = varFk_LinhaMatriculaNotasIntercalares
			
			item.Periodo = varPeriodo
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.Nota = varNota
			
			item.NotaDescricao = varNotaDescricao
			
			item.NotaPositiva = varNotaPositiva
			
			item.AppItem = varAppItem
			
			' Outside a web request HttpContext.Current is Nothing, so the user name passed to
			' Save comes from the thread's current principal instead.
			If (System.Web.HttpContext.Current IsNot Nothing) Then
			    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
			    item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Shared Update"
		
		''' <summary>
		''' Builds a fresh instance without loading the stored row, copies every argument including
		''' the key, then clears IsNew so Save updates the row with that key. Sintese is not among
		''' the arguments.
		''' </summary>
		Public Shared Sub Update(varPk_ProfessorSinteseAvaliacaoIntercalar As Integer,varFk_ParametroCurriculoDisciplina As Integer,varFk_Avaliacao As Integer,varFk_LinhaMatriculaNotasIntercalares As Integer,varPeriodo As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varNota As String,varNotaDescricao As String,varNotaPositiva As Boolean,varAppItem As Integer)
			Dim item As New ProfessorSintesesAvaliacaoIntercalar()
			
				item.Pk_ProfessorSinteseAvaliacaoIntercalar = varPk_ProfessorSinteseAvaliacaoIntercalar
			
				item.Fk_ParametroCurriculoDisciplina = varFk_ParametroCurriculoDisciplina
			
				item.Fk_Avaliacao = varFk_Avaliacao
			
				item.Fk_LinhaMatriculaNotasIntercalares = varFk_LinhaMatriculaNotasIntercalares
			
				item.Periodo = varPeriodo
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
				item.Nota = varNota
			
				item.NotaDescricao = varNotaDescricao
			
				item.NotaPositiva = varNotaPositiva
			
				item.AppItem = varAppItem
			
			' Must come after the property assignments and before Save: while IsNew stays True,
			' Save would insert a new row.
			item.IsNew = False
			
			' Same identity choice as Insert: the web request user when one exists, otherwise the
			' thread principal.
			If (System.Web.HttpContext.Current IsNot Nothing) Then
			    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
			    item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
		''' <summary>
		''' Index 0 is the first column added in GetTableSchema; every typed column property relies
		''' on that Add order, so inserting or reordering columns there shifts all the indexes
		''' below.
		''' </summary>
		Public Shared ReadOnly Property Pk_ProfessorSinteseAvaliacaoIntercalarColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		''' <summary>
		''' Index 1 is FK_ParametroCurriculoDisciplina.
		''' </summary>
		Public Shared ReadOnly Property Fk_ParametroCurriculoDisciplinaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_AvaliacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_LinhaMatriculaNotasIntercalaresColumn() As TableSchema.TableColumn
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
				' Index 5 is CreatedOn, the first audit column.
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
				' Index 9 is Nota.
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
		
		Public Shared ReadOnly Property AppItemColumn() As TableSchema.TableColumn
			Get
				' Index 12 is AppItem.
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property SinteseColumn() As TableSchema.TableColumn
			Get
				' Index 13 is Sintese, the last column added.
				Return Schema.Columns(13)
			End Get
		End Property
		
		#End Region
		
		''' <summary>
		''' Same pattern as the other string properties, but placed outside the Props region:
		''' returns Nothing for NULL.
		''' </summary>
		<XmlAttribute("Sintese")> _
		Public Property Sintese As String
			Get
				Return GetColumnValue(Of String)(ProfessorSintesesAvaliacaoIntercalar.Columns.Sintese)
			End Get
			Set
				SetColumnValue(ProfessorSintesesAvaliacaoIntercalar.Columns.Sintese, Value)
			End Set
		End Property
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names used as keys by every GetColumnValue and SetColumnValue
		''' call above; each string must equal the ColumnName given in GetTableSchema, including its
		''' case, such as the PK_ and FK_ prefixes.
		''' </summary>
		Public Structure Columns
		
			Public x As Integer
			
			''' <summary>
			''' Differs in case from the property name Pk_ProfessorSinteseAvaliacaoIntercalar; the
			''' property reads and writes through this string.
			''' </summary>
			Public Shared Pk_ProfessorSinteseAvaliacaoIntercalar As String = "PK_ProfessorSinteseAvaliacaoIntercalar"
			
			Public Shared Fk_ParametroCurriculoDisciplina As String = "FK_ParametroCurriculoDisciplina"
			
			Public Shared Fk_Avaliacao As String = "FK_Avaliacao"
			
			Public Shared Fk_LinhaMatriculaNotasIntercalares As String = "FK_LinhaMatriculaNotasIntercalares"
			
			Public Shared Periodo As String = "Periodo"
			
			Public Shared CreatedOn As String = "CreatedOn"
			
			Public Shared CreatedBy As String = "CreatedBy"
			
			Public Shared ModifiedOn As String = "ModifiedOn"
			
			Public Shared ModifiedBy As String = "ModifiedBy"
			
			Public Shared Nota As String = "Nota"
			
			Public Shared NotaDescricao As String = "NotaDescricao"
			
			Public Shared NotaPositiva As String = "NotaPositiva"
			
			Public Shared AppItem As String = "AppItem"
			
			''' <summary>
			''' Must match the ColumnName set for colvarSintese.
			''' </summary>
			Public Shared Sintese As String = "Sintese"
			
		End Structure
		
		#End Region
		
    End Class
End Namespace
