' Maps one row of the D_HabilitacoesArtistico table, reached through the
' SubSonicProviderIdentificacao data provider, onto a SubSonic ActiveRecord object with typed
' properties. The table description is built once in GetTableSchema and cached in the shared
' BaseSchema. Every constructor, the Schema property and CreateQuery pass through SetSQLProps or
' Schema, so that description exists before any default, load or query step runs. Each property
' reads and writes its column through GetColumnValue and SetColumnValue, using the names held in
' the Columns structure. Nullable columns pair a value property, which turns NULL into 0, False or
' 1 January 1900, with a HasValue property that reads or sets the NULL itself. The shared Insert
' and Update methods fill a fresh instance from plain arguments and save it under the current
' identity name.
Option Explicit On
Imports SubSonic
Imports SubSonic.Utilities
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO
	''' <summary>
	''' ActiveRecord class which wraps the D_HabilitacoesArtistico table.
	''' </summary>
	<Serializable()> _
	Public Class HabilitacoesArtistico
		Inherits ActiveRecord(Of HabilitacoesArtistico)
		#Region ".ctors and Default Settings"

		''' <summary>
		''' Builds a record not yet in the table. The schema is set up first, because the default
		''' step that follows works from this table's column list. SetDefaults then applies the base
		''' class defaults, and MarkNew flags the object as new, so Save treats it as a row still to
		''' be added.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Unlike the parameterless constructor, this one never calls SetDefaults. With
		''' useDatabaseDefaults True it calls ForceDefaults instead. With False, no default step
		''' runs at all before MarkNew flags the object as new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		''' <summary>
		''' Shared by the parameterless, key and column-value constructors; the Boolean constructor
		''' bypasses it and chooses between ForceDefaults and no defaults.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads an existing row by primary key. Defaults are applied before LoadByKey, so any
		''' column value that the load supplies replaces the default.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads by matching one column to a value. The columnName argument should be one of the
		''' strings in Columns, such as Columns.AnoLetivo, because those strings match the
		''' ColumnName values declared in GetTableSchema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' Shared so that it can run before any instance exists. It only delegates to
		''' GetTableSchema, whose IsSchemaInitialized guard turns every call after the first into a
		''' no-op, even though each constructor calls it.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

		#End Region

		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema lazily on first access while BaseSchema is still Nothing. This lets
		''' shared callers such as CreateQuery and the typed column properties work before any
		''' instance has been constructed.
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
		''' The body runs only while IsSchemaInitialized is False. It describes all 22 columns in a
		''' fixed order, stores the table in BaseSchema and registers it with the provider. The
		''' order of the Columns.Add calls defines the indexes 0 to 21 read by the typed column
		''' properties further down. Inserting, removing or reordering a column here shifts every
		''' index after it.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("D_HabilitacoesArtistico", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
				' The table belongs to the dbo schema and is tied to the
				' SubSonicProviderIdentificacao provider. The same provider name is used again
				' when the finished schema is registered at the end of this method.
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns

				Dim colvarPkHabilitacoesArtistico As New TableSchema.TableColumn(schemaTable)
				' The key is an Int32 identity column: AutoIncrement is True, so the database
				' supplies its value on insert. It is also the only column in this table declared
				' non-nullable.
				colvarPkHabilitacoesArtistico.ColumnName = "PK_HabilitacoesArtistico"
				colvarPkHabilitacoesArtistico.DataType = DbType.Int32
				colvarPkHabilitacoesArtistico.MaxLength = 0
				colvarPkHabilitacoesArtistico.AutoIncrement = True
				colvarPkHabilitacoesArtistico.IsNullable = False
				colvarPkHabilitacoesArtistico.IsPrimaryKey = True
				colvarPkHabilitacoesArtistico.IsForeignKey = False
				colvarPkHabilitacoesArtistico.IsReadOnly = False

				schemaTable.Columns.Add(colvarPkHabilitacoesArtistico)

				Dim colvarFkDisciplina As New TableSchema.TableColumn(schemaTable)
				' Although the name suggests a reference, IsForeignKey is False here and on every
				' other FK_ or Fk_ column. The schema therefore records no relation to any other
				' table.
				colvarFkDisciplina.ColumnName = "FK_Disciplina"
				colvarFkDisciplina.DataType = DbType.Int32
				colvarFkDisciplina.MaxLength = 0
				colvarFkDisciplina.AutoIncrement = False
				colvarFkDisciplina.IsNullable = True
				colvarFkDisciplina.IsPrimaryKey = False
				colvarFkDisciplina.IsForeignKey = False
				colvarFkDisciplina.IsReadOnly = False

				schemaTable.Columns.Add(colvarFkDisciplina)

				Dim colvarDisciplinaTexto As New TableSchema.TableColumn(schemaTable)
				' AnsiString is the non-Unicode string type. MaxLength 255 records the column
				' width, while fixed-size types such as Int32, Boolean and DateTime carry
				' MaxLength 0.
				colvarDisciplinaTexto.ColumnName = "DisciplinaTexto"
				colvarDisciplinaTexto.DataType = DbType.AnsiString
				colvarDisciplinaTexto.MaxLength = 255
				colvarDisciplinaTexto.AutoIncrement = False
				colvarDisciplinaTexto.IsNullable = True
				colvarDisciplinaTexto.IsPrimaryKey = False
				colvarDisciplinaTexto.IsForeignKey = False
				colvarDisciplinaTexto.IsReadOnly = False

				schemaTable.Columns.Add(colvarDisciplinaTexto)

				Dim colvarAnoLetivo As New TableSchema.TableColumn(schemaTable)
				colvarAnoLetivo.ColumnName = "AnoLetivo"
				colvarAnoLetivo.DataType = DbType.Int32
				colvarAnoLetivo.MaxLength = 0
				colvarAnoLetivo.AutoIncrement = False
				colvarAnoLetivo.IsNullable = True
				colvarAnoLetivo.IsPrimaryKey = False
				colvarAnoLetivo.IsForeignKey = False
				colvarAnoLetivo.IsReadOnly = False

				schemaTable.Columns.Add(colvarAnoLetivo)

				Dim colvarNota As New TableSchema.TableColumn(schemaTable)
				' Nota is held as non-Unicode text of at most 10 characters rather than as a
				' number.
				colvarNota.ColumnName = "Nota"
				colvarNota.DataType = DbType.AnsiString
				colvarNota.MaxLength = 10
				colvarNota.AutoIncrement = False
				colvarNota.IsNullable = True
				colvarNota.IsPrimaryKey = False
				colvarNota.IsForeignKey = False
				colvarNota.IsReadOnly = False

				schemaTable.Columns.Add(colvarNota)

				Dim colvarGrau As New TableSchema.TableColumn(schemaTable)
				colvarGrau.ColumnName = "Grau"
				colvarGrau.DataType = DbType.Int32
				colvarGrau.MaxLength = 0
				colvarGrau.AutoIncrement = False
				colvarGrau.IsNullable = True
				colvarGrau.IsPrimaryKey = False
				colvarGrau.IsForeignKey = False
				colvarGrau.IsReadOnly = False

				schemaTable.Columns.Add(colvarGrau)

				Dim colvarFkHabilitacoesBasico As New TableSchema.TableColumn(schemaTable)
				colvarFkHabilitacoesBasico.ColumnName = "FK_Habilitacoes_Basico"
				colvarFkHabilitacoesBasico.DataType = DbType.Int32
				colvarFkHabilitacoesBasico.MaxLength = 0
				colvarFkHabilitacoesBasico.AutoIncrement = False
				colvarFkHabilitacoesBasico.IsNullable = True
				colvarFkHabilitacoesBasico.IsPrimaryKey = False
				colvarFkHabilitacoesBasico.IsForeignKey = False
				colvarFkHabilitacoesBasico.IsReadOnly = False

				schemaTable.Columns.Add(colvarFkHabilitacoesBasico)

				Dim colvarFkHabilitacoesSecundario As New TableSchema.TableColumn(schemaTable)
				colvarFkHabilitacoesSecundario.ColumnName = "FK_Habilitacoes_Secundario"
				colvarFkHabilitacoesSecundario.DataType = DbType.Int32
				colvarFkHabilitacoesSecundario.MaxLength = 0
				colvarFkHabilitacoesSecundario.AutoIncrement = False
				colvarFkHabilitacoesSecundario.IsNullable = True
				colvarFkHabilitacoesSecundario.IsPrimaryKey = False
				colvarFkHabilitacoesSecundario.IsForeignKey = False
				colvarFkHabilitacoesSecundario.IsReadOnly = False

				schemaTable.Columns.Add(colvarFkHabilitacoesSecundario)

				Dim colvarExameAcumulacao As New TableSchema.TableColumn(schemaTable)
				colvarExameAcumulacao.ColumnName = "ExameAcumulacao"
				' This is the only Boolean column. Like every column after the key it is nullable,
				' which is why its property has a HasValue companion.
				colvarExameAcumulacao.DataType = DbType.Boolean
				colvarExameAcumulacao.MaxLength = 0
				colvarExameAcumulacao.AutoIncrement = False
				colvarExameAcumulacao.IsNullable = True
				colvarExameAcumulacao.IsPrimaryKey = False
				colvarExameAcumulacao.IsForeignKey = False
				colvarExameAcumulacao.IsReadOnly = False

				schemaTable.Columns.Add(colvarExameAcumulacao)

				Dim colvarData As New TableSchema.TableColumn(schemaTable)
				colvarData.ColumnName = "Data"
				' A nullable DateTime column. Its property substitutes 1 January 1900 when the
				' column is NULL.
				colvarData.DataType = DbType.DateTime
				colvarData.MaxLength = 0
				colvarData.AutoIncrement = False
				colvarData.IsNullable = True
				colvarData.IsPrimaryKey = False
				colvarData.IsForeignKey = False
				colvarData.IsReadOnly = False

				schemaTable.Columns.Add(colvarData)

				Dim colvarOrdem As New TableSchema.TableColumn(schemaTable)
				colvarOrdem.ColumnName = "Ordem"
				colvarOrdem.DataType = DbType.Int32
				colvarOrdem.MaxLength = 0
				colvarOrdem.AutoIncrement = False
				colvarOrdem.IsNullable = True
				colvarOrdem.IsPrimaryKey = False
				colvarOrdem.IsForeignKey = False
				colvarOrdem.IsReadOnly = False

				schemaTable.Columns.Add(colvarOrdem)

				Dim colvarNotaExame As New TableSchema.TableColumn(schemaTable)
				colvarNotaExame.ColumnName = "NotaExame"
				colvarNotaExame.DataType = DbType.AnsiString
				colvarNotaExame.MaxLength = 255
				colvarNotaExame.AutoIncrement = False
				colvarNotaExame.IsNullable = True
				colvarNotaExame.IsPrimaryKey = False
				colvarNotaExame.IsForeignKey = False
				colvarNotaExame.IsReadOnly = False

				schemaTable.Columns.Add(colvarNotaExame)

				Dim colvarPg As New TableSchema.TableColumn(schemaTable)
				' The column name is the upper-case PG. The Columns structure maps the property
				' name Pg to exactly this spelling.
				colvarPg.ColumnName = "PG"
				colvarPg.DataType = DbType.AnsiString
				colvarPg.MaxLength = 50
				colvarPg.AutoIncrement = False
				colvarPg.IsNullable = True
				colvarPg.IsPrimaryKey = False
				colvarPg.IsForeignKey = False
				colvarPg.IsReadOnly = False

				schemaTable.Columns.Add(colvarPg)

				Dim colvarDataPg As New TableSchema.TableColumn(schemaTable)
				' Data_PG has an upper-case suffix, which Columns.Data_Pg repeats exactly.
				colvarDataPg.ColumnName = "Data_PG"
				colvarDataPg.DataType = DbType.DateTime
				colvarDataPg.MaxLength = 0
				colvarDataPg.AutoIncrement = False
				colvarDataPg.IsNullable = True
				colvarDataPg.IsPrimaryKey = False
				colvarDataPg.IsForeignKey = False
				colvarDataPg.IsReadOnly = False

				schemaTable.Columns.Add(colvarDataPg)

				Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
				' CreatedOn through DeletedBy form three date-and-user pairs. Each date is a
				' nullable DateTime, and each user column is non-Unicode text of up to 250
				' characters.
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False

				schemaTable.Columns.Add(colvarCreatedOn)

				Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 250
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False

				schemaTable.Columns.Add(colvarCreatedBy)

				Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False

				schemaTable.Columns.Add(colvarModifiedOn)

				Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False

				schemaTable.Columns.Add(colvarModifiedBy)

				Dim colvarDeletedOn As New TableSchema.TableColumn(schemaTable)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False

				schemaTable.Columns.Add(colvarDeletedOn)

				Dim colvarDeletedBy As New TableSchema.TableColumn(schemaTable)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False

				schemaTable.Columns.Add(colvarDeletedBy)

				Dim colvarFkGrupoOpcaoDisciplinar As New TableSchema.TableColumn(schemaTable)
				' This column and the next use the mixed-case prefix Fk_, unlike the FK_ columns
				' above. The Columns structure repeats each spelling exactly as declared here.
				colvarFkGrupoOpcaoDisciplinar.ColumnName = "Fk_GrupoOpcaoDisciplinar"
				colvarFkGrupoOpcaoDisciplinar.DataType = DbType.Int32
				colvarFkGrupoOpcaoDisciplinar.MaxLength = 0
				colvarFkGrupoOpcaoDisciplinar.AutoIncrement = False
				colvarFkGrupoOpcaoDisciplinar.IsNullable = True
				colvarFkGrupoOpcaoDisciplinar.IsPrimaryKey = False
				colvarFkGrupoOpcaoDisciplinar.IsForeignKey = False
				colvarFkGrupoOpcaoDisciplinar.IsReadOnly = False

				schemaTable.Columns.Add(colvarFkGrupoOpcaoDisciplinar)

				Dim colvarFkTipoDisciplina As New TableSchema.TableColumn(schemaTable)
				colvarFkTipoDisciplina.ColumnName = "Fk_TipoDisciplina"
				colvarFkTipoDisciplina.DataType = DbType.Int32
				colvarFkTipoDisciplina.MaxLength = 0
				colvarFkTipoDisciplina.AutoIncrement = False
				colvarFkTipoDisciplina.IsNullable = True
				colvarFkTipoDisciplina.IsPrimaryKey = False
				colvarFkTipoDisciplina.IsForeignKey = False
				colvarFkTipoDisciplina.IsReadOnly = False

				schemaTable.Columns.Add(colvarFkTipoDisciplina)

				' BaseSchema is assigned before the provider registration, so the Schema property
				' returns this table from here on.
				BaseSchema = schemaTable
				' Add this table to the database
				DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_HabilitacoesArtistico", schemaTable)
			End If
		End Sub

		#End Region

		#Region "Query Accessor"
		''' <summary>
		''' Returns a Query over this table. Going through Schema ensures the table description is
		''' built first if no instance has done it yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region

		#Region "Props"

		''' <summary>
		''' The key property reads the column directly as Integer, with no NULL handling, because
		''' the key column is declared non-nullable. The XmlAttribute name uses Pk_ while the column
		''' is PK_; that attribute affects only XML serialization.
		''' </summary>
		<XmlAttribute("Pk_HabilitacoesArtistico")> _
		Public Property Pk_HabilitacoesArtistico() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_HabilitacoesArtistico)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_HabilitacoesArtistico, value)
			End Set
		End Property

		<XmlAttribute("Fk_Disciplina")> _
		Public Property Fk_Disciplina() As Integer
			Get
				' Reads the column as a nullable Integer and turns NULL into 0. For example, a
				' NULL column returns 0 and a stored 7 returns 7, so NULL and an explicit 0 look
				' the same here. Use Fk_DisciplinaHasValue to tell them apart.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Disciplina)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' Always stores a non-NULL value, so assigning 0 makes Fk_DisciplinaHasValue True.
				SetColumnValue(Columns.Fk_Disciplina, value)
			End Set
		End Property

		''' <summary>
		''' Marked XmlIgnore, so only the value property appears in XML output. Among the
		''' properties, this pair is the only way to see the column's NULL or to set it back to
		''' NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_DisciplinaHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_Disciplina).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' Setting False writes Nothing, which makes the column NULL. Setting True on a
				' NULL column writes 0. Setting True on a column that already holds, say, 5 leaves
				' the 5 untouched.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Disciplina)
				If Not value Then
					SetColumnValue(Columns.Fk_Disciplina, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.Fk_Disciplina, 0)
				End If
			End Set
		End Property

		<XmlAttribute("DisciplinaTexto")> _
		Public Property DisciplinaTexto() As String
			Get
				' String properties have no HasValue partner and no substitute value; whatever
				' GetColumnValue returns for the column is passed straight through.
				Return GetColumnValue(Of String)(Columns.DisciplinaTexto)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DisciplinaTexto, value)
			End Set
		End Property

		<XmlAttribute("AnoLetivo")> _
		Public Property AnoLetivo() As Integer
			Get
				' Follows the same NULL-to-0 rule as Fk_Disciplina, so an AnoLetivo of 0 means
				' either no value or an explicit 0.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLetivo)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.AnoLetivo, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property AnoLetivoHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.AnoLetivo).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' False clears AnoLetivo to NULL. True fills a NULL with 0 and keeps any existing
				' year unchanged.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLetivo)
				If Not value Then
					SetColumnValue(Columns.AnoLetivo, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.AnoLetivo, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Nota")> _
		Public Property Nota() As String
			Get
				Return GetColumnValue(Of String)(Columns.Nota)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Nota, value)
			End Set
		End Property

		<XmlAttribute("Grau")> _
		Public Property Grau() As Integer
			Get
				' Grau also reads NULL as 0; GrauHasValue distinguishes the two cases.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Grau)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Grau, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property GrauHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Grau).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' Same rules as the other Integer flags: False writes Nothing, and True writes 0
				' only when the column is NULL.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Grau)
				If Not value Then
					SetColumnValue(Columns.Grau, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.Grau, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Fk_Habilitacoes_Basico")> _
		Public Property Fk_Habilitacoes_Basico() As Integer
			Get
				' NULL reads as 0 here as well, so 0 is never a usable reference value through
				' this getter alone.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Habilitacoes_Basico)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Habilitacoes_Basico, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_Habilitacoes_BasicoHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_Habilitacoes_Basico).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' False clears this column to NULL. True fills it with 0 only when it is NULL.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Habilitacoes_Basico)
				If Not value Then
					SetColumnValue(Columns.Fk_Habilitacoes_Basico, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.Fk_Habilitacoes_Basico, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Fk_Habilitacoes_Secundario")> _
		Public Property Fk_Habilitacoes_Secundario() As Integer
			Get
				' Same NULL-to-0 read as the Basico column above.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Habilitacoes_Secundario)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Habilitacoes_Secundario, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_Habilitacoes_SecundarioHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_Habilitacoes_Secundario).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' False clears this column to NULL. True fills it with 0 only when it is NULL.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Habilitacoes_Secundario)
				If Not value Then
					SetColumnValue(Columns.Fk_Habilitacoes_Secundario, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.Fk_Habilitacoes_Secundario, 0)
				End If
			End Set
		End Property

		<XmlAttribute("ExameAcumulacao")> _
		Public Property ExameAcumulacao() As Boolean
			Get
				' NULL reads as False, so an unset flag and an explicit False look the same
				' without ExameAcumulacaoHasValue.
				Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.ExameAcumulacao)
				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.ExameAcumulacao, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ExameAcumulacaoHasValue() As Boolean
			Get
				If GetColumnValue(Of Boolean?)(Columns.ExameAcumulacao).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' Setting True on a NULL column stores False, not True. The HasValue flag turns on
				' while the value property keeps returning False, just as it did while the column
				' was NULL.
				Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.ExameAcumulacao)
				If Not value Then
					SetColumnValue(Columns.ExameAcumulacao, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.ExameAcumulacao, False)
				End If
			End Set
		End Property

		<XmlAttribute("Data")> _
		Public Property Data() As DateTime
			Get
				Dim result As DateTime
				' A NULL column reads as a new DateTime for 1 January 1900. A stored date is
				' returned unchanged.
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data)
				If Not columnValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.Data, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DataHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.Data).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' Switching this on for a NULL date stores 1 January 1900, the same value the
				' getter already returned for NULL. The reading does not change, but the column
				' stops being NULL.
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data)
				If Not value Then
					SetColumnValue(Columns.Data, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.Data, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("Ordem")> _
		Public Property Ordem() As Integer
			Get
				' Ordem reads NULL as 0; OrdemHasValue distinguishes an absent order from an
				' explicit 0.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Ordem)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Ordem, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property OrdemHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Ordem).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' False clears Ordem to NULL. True fills it with 0 only when it is NULL.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Ordem)
				If Not value Then
					SetColumnValue(Columns.Ordem, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.Ordem, 0)
				End If
			End Set
		End Property

		<XmlAttribute("NotaExame")> _
		Public Property NotaExame() As String
			Get
				' Non-Unicode text of up to 255 characters, passed through as stored.
				Return GetColumnValue(Of String)(Columns.NotaExame)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NotaExame, value)
			End Set
		End Property

		<XmlAttribute("Pg")> _
		Public Property Pg() As String
			Get
				' Reads and writes the column spelled PG through Columns.Pg.
				Return GetColumnValue(Of String)(Columns.Pg)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Pg, value)
			End Set
		End Property

		<XmlAttribute("Data_Pg")> _
		Public Property Data_Pg() As DateTime
			Get
				Dim result As DateTime
				' Uses the same 1 January 1900 substitute for NULL as Data.
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data_Pg)
				If Not columnValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.Data_Pg, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Data_PgHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.Data_Pg).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' True on a NULL column stores 1 January 1900, and False clears the column back to
				' NULL.
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data_Pg)
				If Not value Then
					SetColumnValue(Columns.Data_Pg, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.Data_Pg, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim result As DateTime
				' The getter alone cannot tell an unset creation date from one truly stored as 1
				' January 1900; CreatedOnHasValue can.
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not columnValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' False makes CreatedOn NULL. True fills only a NULL column, with 1 January 1900.
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' Up to 250 characters, passed through without substitution.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim result As DateTime
				' Uses the same 1 January 1900 substitute for NULL as the other date properties.
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not columnValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' False makes ModifiedOn NULL. True fills only a NULL column, with 1 January 1900.
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				' Up to 250 characters, passed through without substitution.
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property

		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
				Dim result As DateTime
				' A NULL DeletedOn reads as 1 January 1900, so test DeletedOnHasValue rather than
				' this value to find whether a date is stored.
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				If Not columnValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' False makes DeletedOn NULL. True fills only a NULL column, with 1 January 1900.
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As String
			Get
				' Up to 250 characters, passed through without substitution.
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property

		<XmlAttribute("Fk_GrupoOpcaoDisciplinar")> _
		Public Property Fk_GrupoOpcaoDisciplinar() As Integer
			Get
				' Reads the mixed-case Fk_GrupoOpcaoDisciplinar column and turns NULL into 0.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_GrupoOpcaoDisciplinar)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_GrupoOpcaoDisciplinarHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_GrupoOpcaoDisciplinar).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' False clears this column to NULL. True fills it with 0 only when it is NULL.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_GrupoOpcaoDisciplinar)
				If Not value Then
					SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Fk_TipoDisciplina")> _
		Public Property Fk_TipoDisciplina() As Integer
			Get
				' The last column in the schema; it also reads NULL as 0.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoDisciplina)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_TipoDisciplina, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_TipoDisciplinaHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_TipoDisciplina).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' False clears this column to NULL. True fills it with 0 only when it is NULL.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoDisciplina)
				If Not value Then
					SetColumnValue(Columns.Fk_TipoDisciplina, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.Fk_TipoDisciplina, 0)
				End If
			End Set
		End Property

		#End Region

		#Region "ObjectDataSource support"

		''' <summary>
		''' Adds a row from plain arguments, as ObjectDataSource-style callers expect. The key is
		''' not an argument, since the database generates it. Every Integer, Boolean and DateTime
		''' argument is a non-nullable type, so none of those columns ends up NULL through this
		''' method. A caller passing 0 or 1 January 1900 has those values stored literally.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Disciplina As Integer, ByVal varDisciplinaTexto As String, ByVal varAnoLetivo As Integer, ByVal varNota As String, ByVal varGrau As Integer, ByVal varFk_Habilitacoes_Basico As Integer, ByVal varFk_Habilitacoes_Secundario As Integer, ByVal varExameAcumulacao As Boolean, ByVal varData As DateTime, ByVal varOrdem As Integer, ByVal varNotaExame As String, ByVal varPg As String, ByVal varData_Pg As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varFk_GrupoOpcaoDisciplinar As Integer, ByVal varFk_TipoDisciplina As Integer)
			Dim item As HabilitacoesArtistico = New HabilitacoesArtistico()
			item.Fk_Disciplina = varFk_Disciplina
			item.DisciplinaTexto = varDisciplinaTexto
			item.AnoLetivo = varAnoLetivo
			item.Nota = varNota
			item.Grau = varGrau
			item.Fk_Habilitacoes_Basico = varFk_Habilitacoes_Basico
			item.Fk_Habilitacoes_Secundario = varFk_Habilitacoes_Secundario
			item.ExameAcumulacao = varExameAcumulacao
			item.Data = varData
			item.Ordem = varOrdem
			item.NotaExame = varNotaExame
			item.Pg = varPg
			item.Data_Pg = varData_Pg
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			item.Fk_GrupoOpcaoDisciplinar = varFk_GrupoOpcaoDisciplinar
			item.Fk_TipoDisciplina = varFk_TipoDisciplina
			' Inside a web request the request user's identity name is passed to Save. Outside
			' one, the current thread principal supplies the name.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		''' <summary>
		''' Writes to an existing row without reading it first. A fresh instance receives the key
		''' and every column from the arguments, so all 21 non-key columns are overwritten,
		''' CreatedOn and CreatedBy included. As in Insert, no Integer, Boolean or DateTime column
		''' can be set to NULL here.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_HabilitacoesArtistico As Integer, ByVal varFk_Disciplina As Integer, ByVal varDisciplinaTexto As String, ByVal varAnoLetivo As Integer, ByVal varNota As String, ByVal varGrau As Integer, ByVal varFk_Habilitacoes_Basico As Integer, ByVal varFk_Habilitacoes_Secundario As Integer, ByVal varExameAcumulacao As Boolean, ByVal varData As DateTime, ByVal varOrdem As Integer, ByVal varNotaExame As String, ByVal varPg As String, ByVal varData_Pg As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varFk_GrupoOpcaoDisciplinar As Integer, ByVal varFk_TipoDisciplina As Integer)
			Dim item As HabilitacoesArtistico = New HabilitacoesArtistico()
			item.Pk_HabilitacoesArtistico = varPk_HabilitacoesArtistico
			item.Fk_Disciplina = varFk_Disciplina
			item.DisciplinaTexto = varDisciplinaTexto
			item.AnoLetivo = varAnoLetivo
			item.Nota = varNota
			item.Grau = varGrau
			item.Fk_Habilitacoes_Basico = varFk_Habilitacoes_Basico
			item.Fk_Habilitacoes_Secundario = varFk_Habilitacoes_Secundario
			item.ExameAcumulacao = varExameAcumulacao
			item.Data = varData
			item.Ordem = varOrdem
			item.NotaExame = varNotaExame
			item.Pg = varPg
			item.Data_Pg = varData_Pg
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			item.Fk_GrupoOpcaoDisciplinar = varFk_GrupoOpcaoDisciplinar
			item.Fk_TipoDisciplina = varFk_TipoDisciplina
			' The constructor called MarkNew, so IsNew is set back to False here. Save then treats
			' the instance as an existing row identified by Pk_HabilitacoesArtistico instead of
			' adding a new one.
			item.IsNew = False
			' The user name for Save comes from the same source as in Insert: the web request when
			' one exists, otherwise the thread principal.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		#End Region

		#Region "Typed Columns"

		''' <summary>
		''' Index 0 is the first column added in GetTableSchema. These accessors depend only on that
		''' add order, not on column names. Each one goes through Schema, so the table description
		''' is built if needed.
		''' </summary>
		Public Shared ReadOnly Property Pk_HabilitacoesArtisticoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property DisciplinaTextoColumn() As TableSchema.TableColumn
			Get
				' Index 2 is the third Add call, DisciplinaTexto.
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property AnoLetivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property NotaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property GrauColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_Habilitacoes_BasicoColumn() As TableSchema.TableColumn
			Get
				' Index 6 is FK_Habilitacoes_Basico, and index 7 follows with the Secundario
				' column.
				Return Schema.Columns(6)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_Habilitacoes_SecundarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property

		Public Shared ReadOnly Property ExameAcumulacaoColumn() As TableSchema.TableColumn
			Get
				' Index 8 is the Boolean column, added right after the two Habilitacoes
				' references.
				Return Schema.Columns(8)
			End Get
		End Property

		Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
			Get
				' Index 9 is Data, the tenth Add call.
				Return Schema.Columns(9)
			End Get
		End Property

		Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property

		Public Shared ReadOnly Property NotaExameColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property

		Public Shared ReadOnly Property PgColumn() As TableSchema.TableColumn
			Get
				' Index 12 is the column spelled PG.
				Return Schema.Columns(12)
			End Get
		End Property

		Public Shared ReadOnly Property Data_PgColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Indexes 14 to 19 are the three date-and-user pairs, in the order CreatedOn,
				' CreatedBy, ModifiedOn, ModifiedBy, DeletedOn, DeletedBy.
				Return Schema.Columns(14)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property

		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property

		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_GrupoOpcaoDisciplinarColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_TipoDisciplinaColumn() As TableSchema.TableColumn
			Get
				' Index 21 is the last of the 22 columns; adding a column at the end of
				' GetTableSchema would take index 22.
				Return Schema.Columns(21)
			End Get
		End Property

		#End Region

		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names as shared strings, so the properties, the constructors
		''' that take a column name, and query callers all use one spelling. Each value matches the
		''' ColumnName set in GetTableSchema, case included.
		''' </summary>
		Public Structure Columns

			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member, and every other
			''' member here is Shared.
			''' </summary>
			Dim x As Integer
			''' <summary>
			''' The field name and its value differ in case for several entries. For example,
			''' Pk_HabilitacoesArtistico holds PK_HabilitacoesArtistico, and Fk_Disciplina holds
			''' FK_Disciplina.
			''' </summary>
			Public Shared Pk_HabilitacoesArtistico As String = "PK_HabilitacoesArtistico"
			Public Shared Fk_Disciplina As String = "FK_Disciplina"
			Public Shared DisciplinaTexto As String = "DisciplinaTexto"
			Public Shared AnoLetivo As String = "AnoLetivo"
			Public Shared Nota As String = "Nota"
			Public Shared Grau As String = "Grau"
			Public Shared Fk_Habilitacoes_Basico As String = "FK_Habilitacoes_Basico"
			Public Shared Fk_Habilitacoes_Secundario As String = "FK_Habilitacoes_Secundario"
			Public Shared ExameAcumulacao As String = "ExameAcumulacao"
			Public Shared Data As String = "Data"
			Public Shared Ordem As String = "Ordem"
			Public Shared NotaExame As String = "NotaExame"
			''' <summary>
			''' Property-side name Pg, database-side name PG.
			''' </summary>
			Public Shared Pg As String = "PG"
			Public Shared Data_Pg As String = "Data_PG"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"
			''' <summary>
			''' This entry and Fk_TipoDisciplina keep the mixed-case Fk_ prefix in their values as
			''' well, matching the schema.
			''' </summary>
			Public Shared Fk_GrupoOpcaoDisciplinar As String = "Fk_GrupoOpcaoDisciplinar"
			Public Shared Fk_TipoDisciplina As String = "Fk_TipoDisciplina"

		End Structure
		#End Region

	End Class
End Namespace
