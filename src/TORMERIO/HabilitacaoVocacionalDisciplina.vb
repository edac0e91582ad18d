' Maps rows of the D_HabilitacaoVocacionalDisciplina table, reached through the
' "SubSonicProviderIdentificacao" data provider, onto a SubSonic ActiveRecord entity. The table
' definition is built lazily, once, by GetTableSchema and registered with the provider. Every
' constructor and the shared Schema property route through it, so the definition exists before any
' load, default or query. Each typed property reads and writes the record's column values through
' GetColumnValue and SetColumnValue, keyed by the names held in the Columns structure. Nullable
' value columns get a paired ...HasValue property, because their typed getter turns NULL into a
' fallback value. The shared Insert and Update methods fill a fresh instance from their arguments
' and save it under the name of the current web user or thread principal.
Option Explicit On
Option Strict Off

Imports SubSonic
Imports SubSonic.Utilities
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO
	''' <summary>
	''' The Inherits line names this same class as the generic argument, so the shared members of
	''' ActiveRecord work with this entity type. Properties carry XmlAttribute names for XML
	''' serialization, while the ...HasValue flags are XmlIgnore, so a NULL column is written as its
	''' fallback value in XML.
	''' </summary>
	<System.Serializable()> _
	Public Class HabilitacaoVocacionalDisciplina
		Inherits ActiveRecord(Of HabilitacaoVocacionalDisciplina)
		#Region ".ctors and Default Settings"
		''' <summary>
		''' The schema is set up first so that the default and marking steps run against a table
		''' definition that already exists. MarkNew flags the instance as not yet stored, so a later
		''' Save inserts a row.
		''' </summary>
		Public Sub New()
		SetSQLProps()
        InitSetDefaults()
        MarkNew()
        End Sub
		
        ''' <summary>
        ''' When useDatabaseDefaults is True, ForceDefaults runs in place of the SetDefaults path
        ''' used by the other constructors. When it is False, neither default routine runs, and the
        ''' instance only gets its schema and the new-record mark.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
        End Sub

		''' <summary>
		''' Shared by the parameterless, key and column-value constructors, so all three apply
		''' defaults in the same way before any load.
		''' </summary>
		Private Sub InitSetDefaults()
		SetDefaults()
        End Sub

		''' <summary>
		''' Defaults are applied before LoadByKey, so column values the load does not supply keep
		''' their defaults. Unlike the parameterless constructor, this one does not call MarkNew, so
		''' whether the record counts as new is left to LoadByKey.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
		SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
        End Sub
		
		''' <summary>
		''' columnName should be one of the database names held in Columns, for example
		''' Columns.Fk_Disciplina ("FK_Disciplina"), because the load filters on that column equal
		''' to columnValue.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
        End Sub

		''' <summary>
		''' Only delegates to GetTableSchema. Its IsSchemaInitialized guard means repeated calls
		''' from constructors and from Schema rebuild nothing after the first.
		''' </summary>
		Protected Shared Sub SetSQLProps()
		GetTableSchema()
        End Sub
		#End Region
		
		#Region "Schema Accessor"
		''' <summary>
		''' Builds the definition on first access when BaseSchema is still Nothing. This lets
		''' CreateQuery and the typed column properties work before any instance has been
		''' constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
				SetSQLProps()
				End If
				return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Columns are added in a fixed order, and that order is the index used by the Typed
		''' Columns properties: 0 for PK_HabilitacaoVocacionalDisciplina through 15 for Componente.
		''' Inserting, removing or reordering a column here shifts every later index, so those
		''' properties must be updated to match.
		''' </summary>
		Private Shared Sub GetTableSchema()            
			If (Not IsSchemaInitialized) Then            
				'Schema declaration
				Dim tableDef As TableSchema.Table = New TableSchema.Table("D_HabilitacaoVocacionalDisciplina", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
				' The provider name given to the table in the declaration above is repeated in the
				' AddSchema call at the end, so both must change together.
				tableDef.Columns = New TableSchema.TableColumnCollection()
				tableDef.SchemaName = "dbo"
				'-------------------------------
				
				'columns
                             
			Dim Pk_HabilitacaoVocacionalDisciplina as TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
			' This is the only column declared non-nullable. It is also the only auto-increment
			' column, so the database assigns its value and Insert never sets it.
			Pk_HabilitacaoVocacionalDisciplina.ColumnName = "PK_HabilitacaoVocacionalDisciplina"
			Pk_HabilitacaoVocacionalDisciplina.DataType = DbType.Int32
			Pk_HabilitacaoVocacionalDisciplina.MaxLength = 0
			Pk_HabilitacaoVocacionalDisciplina.AutoIncrement = true
			Pk_HabilitacaoVocacionalDisciplina.IsNullable = false
			Pk_HabilitacaoVocacionalDisciplina.IsPrimaryKey = true
			Pk_HabilitacaoVocacionalDisciplina.IsForeignKey = false
			Pk_HabilitacaoVocacionalDisciplina.IsReadOnly = false
			tableDef.Columns.Add(Pk_HabilitacaoVocacionalDisciplina)
												
			' Neither FK_ column is flagged as a foreign key, and the FK's region is empty, so no
			' related-entity accessors exist for them; they behave as plain nullable integers.
			Dim Fk_HabilitacaoVocacional as TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
			Fk_HabilitacaoVocacional.ColumnName = "FK_HabilitacaoVocacional"
			Fk_HabilitacaoVocacional.DataType = DbType.Int32
			Fk_HabilitacaoVocacional.MaxLength = 0
			Fk_HabilitacaoVocacional.AutoIncrement = false
			Fk_HabilitacaoVocacional.IsNullable = true
			Fk_HabilitacaoVocacional.IsPrimaryKey = false
			Fk_HabilitacaoVocacional.IsForeignKey = false
			Fk_HabilitacaoVocacional.IsReadOnly = false
			tableDef.Columns.Add(Fk_HabilitacaoVocacional)
												
			Dim Fk_Disciplina as TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
			Fk_Disciplina.ColumnName = "FK_Disciplina"
			Fk_Disciplina.DataType = DbType.Int32
			Fk_Disciplina.MaxLength = 0
			Fk_Disciplina.AutoIncrement = false
			Fk_Disciplina.IsNullable = true
			Fk_Disciplina.IsPrimaryKey = false
			Fk_Disciplina.IsForeignKey = false
			Fk_Disciplina.IsReadOnly = false
			tableDef.Columns.Add(Fk_Disciplina)
												
			' String lengths declared here are 255 for NomeDisciplina, NotaFinal and NotaExame,
			' 250 for the three ...By columns, and 10 for Componente.
			Dim NomeDisciplina as TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
			NomeDisciplina.ColumnName = "NomeDisciplina"
			NomeDisciplina.DataType = DbType.AnsiString
			NomeDisciplina.MaxLength = 255
			NomeDisciplina.AutoIncrement = false
			NomeDisciplina.IsNullable = true
			NomeDisciplina.IsPrimaryKey = false
			NomeDisciplina.IsForeignKey = false
			NomeDisciplina.IsReadOnly = false
			tableDef.Columns.Add(NomeDisciplina)
												
			' NotaFinal and NotaExame are kept as AnsiString text, while Media is a Double, so the
			' two grade fields are not numeric in this model.
			Dim NotaFinal as TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
			NotaFinal.ColumnName = "NotaFinal"
			NotaFinal.DataType = DbType.AnsiString
			NotaFinal.MaxLength = 255
			NotaFinal.AutoIncrement = false
			NotaFinal.IsNullable = true
			NotaFinal.IsPrimaryKey = false
			NotaFinal.IsForeignKey = false
			NotaFinal.IsReadOnly = false
			tableDef.Columns.Add(NotaFinal)
												
			Dim NotaExame as TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
			NotaExame.ColumnName = "NotaExame"
			NotaExame.DataType = DbType.AnsiString
			NotaExame.MaxLength = 255
			NotaExame.AutoIncrement = false
			NotaExame.IsNullable = true
			NotaExame.IsPrimaryKey = false
			NotaExame.IsForeignKey = false
			NotaExame.IsReadOnly = false
			tableDef.Columns.Add(NotaExame)
												
			Dim Ordem as TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
			Ordem.ColumnName = "Ordem"
			Ordem.DataType = DbType.Int32
			Ordem.MaxLength = 0
			Ordem.AutoIncrement = false
			Ordem.IsNullable = true
			Ordem.IsPrimaryKey = false
			Ordem.IsForeignKey = false
			Ordem.IsReadOnly = false
			tableDef.Columns.Add(Ordem)
												
			' A nullable Boolean, so the column can hold NULL as well as True and False.
			' RegistoManualHasValue distinguishes NULL from False.
			Dim RegistoManual as TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
			RegistoManual.ColumnName = "RegistoManual"
			RegistoManual.DataType = DbType.Boolean
			RegistoManual.MaxLength = 0
			RegistoManual.AutoIncrement = false
			RegistoManual.IsNullable = true
			RegistoManual.IsPrimaryKey = false
			RegistoManual.IsForeignKey = false
			RegistoManual.IsReadOnly = false
			tableDef.Columns.Add(RegistoManual)
												
			' The audit columns follow: three DateTime columns and three 250-character strings,
			' all nullable.
			Dim CreatedOn as TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
			CreatedOn.ColumnName = "CreatedOn"
			CreatedOn.DataType = DbType.DateTime
			CreatedOn.MaxLength = 0
			CreatedOn.AutoIncrement = false
			CreatedOn.IsNullable = true
			CreatedOn.IsPrimaryKey = false
			CreatedOn.IsForeignKey = false
			CreatedOn.IsReadOnly = false
			tableDef.Columns.Add(CreatedOn)
												
			Dim CreatedBy as TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
			CreatedBy.ColumnName = "CreatedBy"
			CreatedBy.DataType = DbType.AnsiString
			CreatedBy.MaxLength = 250
			CreatedBy.AutoIncrement = false
			CreatedBy.IsNullable = true
			CreatedBy.IsPrimaryKey = false
			CreatedBy.IsForeignKey = false
			CreatedBy.IsReadOnly = false
			tableDef.Columns.Add(CreatedBy)
												
			Dim ModifiedOn as TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
			ModifiedOn.ColumnName = "ModifiedOn"
			ModifiedOn.DataType = DbType.DateTime
			ModifiedOn.MaxLength = 0
			ModifiedOn.AutoIncrement = false
			ModifiedOn.IsNullable = true
			ModifiedOn.IsPrimaryKey = false
			ModifiedOn.IsForeignKey = false
			ModifiedOn.IsReadOnly = false
			tableDef.Columns.Add(ModifiedOn)
												
			Dim ModifiedBy as TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
			ModifiedBy.ColumnName = "ModifiedBy"
			ModifiedBy.DataType = DbType.AnsiString
			ModifiedBy.MaxLength = 250
			ModifiedBy.AutoIncrement = false
			ModifiedBy.IsNullable = true
			ModifiedBy.IsPrimaryKey = false
			ModifiedBy.IsForeignKey = false
			ModifiedBy.IsReadOnly = false
			tableDef.Columns.Add(ModifiedBy)
												
			Dim DeletedOn as TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
			DeletedOn.ColumnName = "DeletedOn"
			DeletedOn.DataType = DbType.DateTime
			DeletedOn.MaxLength = 0
			DeletedOn.AutoIncrement = false
			DeletedOn.IsNullable = true
			DeletedOn.IsPrimaryKey = false
			DeletedOn.IsForeignKey = false
			DeletedOn.IsReadOnly = false
			tableDef.Columns.Add(DeletedOn)
												
			Dim DeletedBy as TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
			DeletedBy.ColumnName = "DeletedBy"
			DeletedBy.DataType = DbType.AnsiString
			DeletedBy.MaxLength = 250
			DeletedBy.AutoIncrement = false
			DeletedBy.IsNullable = true
			DeletedBy.IsPrimaryKey = false
			DeletedBy.IsForeignKey = false
			DeletedBy.IsReadOnly = false
			tableDef.Columns.Add(DeletedBy)
												
			Dim Media as TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
			Media.ColumnName = "Media"
			Media.DataType = DbType.Double
			Media.MaxLength = 0
			Media.AutoIncrement = false
			Media.IsNullable = true
			Media.IsPrimaryKey = false
			Media.IsForeignKey = false
			Media.IsReadOnly = false
			tableDef.Columns.Add(Media)
												
			Dim Componente as TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
			Componente.ColumnName = "Componente"
			Componente.DataType = DbType.AnsiString
			Componente.MaxLength = 10
			Componente.AutoIncrement = false
			Componente.IsNullable = true
			Componente.IsPrimaryKey = false
			Componente.IsForeignKey = false
			Componente.IsReadOnly = false
			tableDef.Columns.Add(Componente)
				
				' BaseSchema is the field that the Schema property checks for Nothing. Registering
				' the definition with the provider under the table name lets provider-level
				' queries find it by that name.
				BaseSchema = tableDef
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_HabilitacaoVocacionalDisciplina",tableDef)
			End If
		End Sub
		#End Region
		
		#Region "Query Accessor"
	    ''' <summary>
	    ''' Reading Schema here triggers the lazy build, so a query can be created from the shared
	    ''' context alone.
	    ''' </summary>
	    Public Shared Function CreateQuery() As Query
	        Return New Query(Schema)
	    End Function
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' Read directly as Integer with no nullable wrapper, because the schema declares this
		''' column non-nullable.
		''' </summary>
		<XmlAttribute("Pk_HabilitacaoVocacionalDisciplina")>
		Public Property Pk_HabilitacaoVocacionalDisciplina As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_HabilitacaoVocacionalDisciplina)
			End Get
			Set
				SetColumnValue(Columns.Pk_HabilitacaoVocacionalDisciplina, Value)
			End Set
		End Property
		  
		
		<XmlAttribute("Fk_HabilitacaoVocacional")>
		Public Property [Fk_HabilitacaoVocacional] As Integer
			Get
				' NULL and a stored 0 both come back as 0. For example, a row with
				' FK_HabilitacaoVocacional NULL reads as 0, exactly like a row holding 0; use
				' Fk_HabilitacaoVocacionalHasValue to tell them apart.
				Dim tempVal as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HabilitacaoVocacional)
				Return If(tempVal.HasValue, tempVal.Value, 0)
			End Get
			Set
				' Assigning through this setter always stores a concrete Integer. Only setting
				' Fk_HabilitacaoVocacionalHasValue to False puts NULL back.
				SetColumnValue(Columns.Fk_HabilitacaoVocacional, Value)
			End Set
		End Property
		
		<XmlIgnore()>
		Public Property Fk_HabilitacaoVocacionalHasValue As Boolean
			Get
				If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HabilitacaoVocacional)).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' Setting False writes NULL. Setting True writes 0 only when the column is
				' currently NULL, so an existing value survives: 7 stays 7, and NULL becomes 0.
				' The ElseIf is reached only when value is True, because False is handled first.
				dim isCurrentlyNullable as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HabilitacaoVocacional)
				if Not value Then
					SetColumnValue(Columns.Fk_HabilitacaoVocacional,Nothing)
				elseif value And Not isCurrentlyNullable.HasValue Then
					SetColumnValue(Columns.Fk_HabilitacaoVocacional,0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_Disciplina")>
		Public Property [Fk_Disciplina] As Integer
			Get
				' Same collapse as Fk_HabilitacaoVocacional: NULL and 0 both read as 0.
				Dim tempVal as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
				Return If(tempVal.HasValue, tempVal.Value, 0)
			End Get
			Set
				SetColumnValue(Columns.Fk_Disciplina, Value)
			End Set
		End Property
		
		<XmlIgnore()>
		Public Property Fk_DisciplinaHasValue As Boolean
			Get
				If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' False clears the column to NULL. True fills in 0 only if it is NULL, and
				' otherwise leaves the stored discipline key unchanged.
				dim isCurrentlyNullable as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
				if Not value Then
					SetColumnValue(Columns.Fk_Disciplina,Nothing)
				elseif value And Not isCurrentlyNullable.HasValue Then
					SetColumnValue(Columns.Fk_Disciplina,0)
				End If
			End Set
		End Property
		
		<XmlAttribute("NomeDisciplina")>
		Public Property [NomeDisciplina] As string
			Get
				' Reference-typed columns return whatever is stored, with no fallback, so a NULL
				' column can come back as Nothing and callers must allow for it.
				Return GetColumnValue(Of String)(Columns.NomeDisciplina)
			End Get
			Set
				SetColumnValue(Columns.NomeDisciplina, Value)
			End Set
		End Property
		  
		
		<XmlAttribute("NotaFinal")>
		Public Property [NotaFinal] As string
			Get
				Return GetColumnValue(Of String)(Columns.NotaFinal)
			End Get
			Set
				SetColumnValue(Columns.NotaFinal, Value)
			End Set
		End Property
		  
		
		<XmlAttribute("NotaExame")>
		Public Property [NotaExame] As string
			Get
				Return GetColumnValue(Of String)(Columns.NotaExame)
			End Get
			Set
				SetColumnValue(Columns.NotaExame, Value)
			End Set
		End Property
		  
		
		<XmlAttribute("Ordem")>
		Public Property [Ordem] As Integer
			Get
				' NULL reads as 0, so a missing Ordem is indistinguishable from Ordem 0 unless
				' OrdemHasValue is checked.
				Dim tempVal as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem)
				Return If(tempVal.HasValue, tempVal.Value, 0)
			End Get
			Set
				SetColumnValue(Columns.Ordem, Value)
			End Set
		End Property
		
		<XmlIgnore()>
		Public Property OrdemHasValue As Boolean
			Get
				If (GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem)).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' Marking True on a NULL Ordem stores 0, which a later Save writes as a real value
				' rather than NULL.
				dim isCurrentlyNullable as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem)
				if Not value Then
					SetColumnValue(Columns.Ordem,Nothing)
				elseif value And Not isCurrentlyNullable.HasValue Then
					SetColumnValue(Columns.Ordem,0)
				End If
			End Set
		End Property
		
		<XmlAttribute("RegistoManual")>
		Public Property [RegistoManual] As Boolean
			Get
				' NULL reads as False. Combined with RegistoManualHasValue there are three states:
				' NULL, False and True.
				Dim tempVal as Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
				Return If(tempVal.HasValue, tempVal.Value, False)
			End Get
			Set
				SetColumnValue(Columns.RegistoManual, Value)
			End Set
		End Property
		
		<XmlIgnore()>
		Public Property RegistoManualHasValue As Boolean
			Get
				If (GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' Setting True on a NULL column stores False, not True. The flag only says a value
				' exists, so the actual Boolean must be assigned through RegistoManual.
				dim isCurrentlyNullable as Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
				if Not value Then
					SetColumnValue(Columns.RegistoManual,Nothing)
				elseif value And Not isCurrentlyNullable.HasValue Then
					SetColumnValue(Columns.RegistoManual,false)
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")>
		Public Property [CreatedOn] As DateTime
			Get
				Dim tempVal as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				' A NULL date reads as 1 January 1900. This value is a real DateTime, so code
				' comparing dates sees it as very old rather than missing unless CreatedOnHasValue
				' is checked.
				Return If(tempVal.HasValue, tempVal.Value, New DateTime(1900,1,1))
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()>
		Public Property CreatedOnHasValue As Boolean
			Get
				If (GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' When the column is NULL and the flag is set True, 1 January 1900 is written into
				' it and is saved as an actual date.
				dim isCurrentlyNullable as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				if Not value Then
					SetColumnValue(Columns.CreatedOn,Nothing)
				elseif value And Not isCurrentlyNullable.HasValue Then
					SetColumnValue(Columns.CreatedOn,New DateTime(1900,1,1))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")>
		Public Property [CreatedBy] As string
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, Value)
			End Set
		End Property
		  
		
		<XmlAttribute("ModifiedOn")>
		Public Property [ModifiedOn] As DateTime
			Get
				' Same fallback as CreatedOn: NULL reads as 1 January 1900.
				Dim tempVal as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				Return If(tempVal.HasValue, tempVal.Value, New DateTime(1900,1,1))
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()>
		Public Property ModifiedOnHasValue As Boolean
			Get
				If (GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' Marking True on a NULL ModifiedOn stores 1 January 1900. An existing date is
				' kept.
				dim isCurrentlyNullable as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				if Not value Then
					SetColumnValue(Columns.ModifiedOn,Nothing)
				elseif value And Not isCurrentlyNullable.HasValue Then
					SetColumnValue(Columns.ModifiedOn,New DateTime(1900,1,1))
				End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")>
		Public Property [ModifiedBy] As string
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, Value)
			End Set
		End Property
		  
		
		<XmlAttribute("DeletedOn")>
		Public Property [DeletedOn] As DateTime
			Get
				' A NULL DeletedOn reads as 1 January 1900, so a record that was never deleted
				' still returns a date here. Check DeletedOnHasValue to tell the two cases apart.
				Dim tempVal as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				Return If(tempVal.HasValue, tempVal.Value, New DateTime(1900,1,1))
			End Get
			Set
				SetColumnValue(Columns.DeletedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()>
		Public Property DeletedOnHasValue As Boolean
			Get
				If (GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' Setting False is the way to return DeletedOn to NULL after it has been assigned.
				' Setting True on NULL stores 1 January 1900.
				dim isCurrentlyNullable as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				if Not value Then
					SetColumnValue(Columns.DeletedOn,Nothing)
				elseif value And Not isCurrentlyNullable.HasValue Then
					SetColumnValue(Columns.DeletedOn,New DateTime(1900,1,1))
				End If
			End Set
		End Property
		
		<XmlAttribute("DeletedBy")>
		Public Property [DeletedBy] As string
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set
				SetColumnValue(Columns.DeletedBy, Value)
			End Set
		End Property
		  
		
		<XmlAttribute("Media")>
		Public Property [Media] As Double
			Get
				' NULL reads as 0.0, so an absent average and a true zero look the same unless
				' MediaHasValue is checked.
				Dim tempVal as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
				Return If(tempVal.HasValue, tempVal.Value, 0.0)
			End Get
			Set
				SetColumnValue(Columns.Media, Value)
			End Set
		End Property
		
		<XmlIgnore()>
		Public Property MediaHasValue As Boolean
			Get
				If (GetColumnValue(Of Nullable(Of Double))(Columns.Media)).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' Setting True on a NULL column stores 0 for the Double column. Setting False
				' writes NULL.
				dim isCurrentlyNullable as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
				if Not value Then
					SetColumnValue(Columns.Media,Nothing)
				elseif value And Not isCurrentlyNullable.HasValue Then
					SetColumnValue(Columns.Media,0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Componente")>
		Public Property [Componente] As string
			Get
				Return GetColumnValue(Of String)(Columns.Componente)
			End Get
			Set
				SetColumnValue(Columns.Componente, Value)
			End Set
		End Property
		  
		
		#End Region
		
		
		#Region "FK's"
		
		#End Region
		
		
		#Region "Insert"
		''' <summary>
		''' Provides an overload to resolve conflicts between shared template-based methods and static entity methods. It works exactly like the Insert template-based method.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_HabilitacaoVocacional As Integer, ByVal varFk_Disciplina As Integer, ByVal varNomeDisciplina As String, ByVal varNotaFinal As String, ByVal varNotaExame As String, ByVal varOrdem As Integer, ByVal varRegistoManual As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varMedia As Double, ByVal varComponente As String)
		' The parameterless constructor marks the instance new. Every argument is then assigned,
		' so value-typed columns are always stored as concrete values; for example, varOrdem = 0
		' inserts 0, never NULL. Only the String arguments can carry Nothing into the row.
		Dim item As New HabilitacaoVocacionalDisciplina()
		
		    item.Fk_HabilitacaoVocacional = varFk_HabilitacaoVocacional
			
		    item.Fk_Disciplina = varFk_Disciplina
			
		    item.NomeDisciplina = varNomeDisciplina
			
		    item.NotaFinal = varNotaFinal
			
		    item.NotaExame = varNotaExame
			
		    item.Ordem = varOrdem
			
		    item.RegistoManual = varRegistoManual
			
		    item.CreatedOn = varCreatedOn
			
		    item.CreatedBy = varCreatedBy
			
		    item.ModifiedOn = varModifiedOn
			
		    item.ModifiedBy = varModifiedBy
			
		    item.DeletedOn = varDeletedOn
			
		    item.DeletedBy = varDeletedBy
			
		    item.Media = varMedia
			
		    item.Componente = varComponente
			' Inside a web request, the saving user name comes from the request's user. Otherwise
			' it comes from the current thread's principal.
			If (HttpContext.Current IsNot Nothing) Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
	
	    
		#End Region
	
		#Region "Update"
	    ''' <summary>
		''' Provides an overload to resolve conflicts between shared template-based methods and static entity methods. It works exactly like the Update template-based method.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_HabilitacaoVocacionalDisciplina As Integer, ByVal varFk_HabilitacaoVocacional As Integer, ByVal varFk_Disciplina As Integer, ByVal varNomeDisciplina As String, ByVal varNotaFinal As String, ByVal varNotaExame As String, ByVal varOrdem As Integer, ByVal varRegistoManual As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varMedia As Double, ByVal varComponente As String)
			' No existing row is loaded. A new instance is filled from the arguments and saved as
			' an update of the row whose key is varPk_HabilitacaoVocacionalDisciplina. Every
			' column is overwritten, including CreatedOn and CreatedBy, so callers must pass the
			' current values of any fields they do not mean to change.
			Dim item As New HabilitacaoVocacionalDisciplina()
			
				item.Pk_HabilitacaoVocacionalDisciplina = varPk_HabilitacaoVocacionalDisciplina
				
				item.Fk_HabilitacaoVocacional = varFk_HabilitacaoVocacional
				
				item.Fk_Disciplina = varFk_Disciplina
				
				item.NomeDisciplina = varNomeDisciplina
				
				item.NotaFinal = varNotaFinal
				
				item.NotaExame = varNotaExame
				
				item.Ordem = varOrdem
				
				item.RegistoManual = varRegistoManual
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.DeletedOn = varDeletedOn
				
				item.DeletedBy = varDeletedBy
				
				item.Media = varMedia
				
				item.Componente = varComponente
				' The constructor marked the instance new, so without this reset Save would try to
				' insert the row instead of updating the existing one.
				item.IsNew = False
				If (HttpContext.Current IsNot Nothing) Then
					item.Save(HttpContext.Current.User.Identity.Name)
				Else
					item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
				End If
		End Sub
		
		#End Region
		
			
		#Region "Typed Columns"
		
        
        ''' <summary>
        ''' Each typed column property returns Schema.Columns by position. The indexes 0 to 15 match
        ''' the order in which GetTableSchema adds the columns.
        ''' </summary>
        Public Shared ReadOnly Property Pk_HabilitacaoVocacionalDisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property Fk_HabilitacaoVocacionalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property NomeDisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property NotaFinalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property NotaExameColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property MediaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property ComponenteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property
        
        
		#End Region	
		
		#Region "Columns Struct"
		''' <summary>
		''' These shared strings are the database column names that every property accessor passes
		''' to GetColumnValue and SetColumnValue. They can also be used as column names in query
		''' filters.
		''' </summary>
		Public Structure Columns
			
		 ''' <summary>
		 ''' A Visual Basic structure must declare at least one instance member, and x is this
		 ''' structure's only one. All the column names are shared fields.
		 ''' </summary>
		 Dim x As Integer
		 Public Shared Pk_HabilitacaoVocacionalDisciplina As String = "PK_HabilitacaoVocacionalDisciplina"
         Public Shared Fk_HabilitacaoVocacional As String = "FK_HabilitacaoVocacional"
         Public Shared Fk_Disciplina As String = "FK_Disciplina"
         Public Shared NomeDisciplina As String = "NomeDisciplina"
         Public Shared NotaFinal As String = "NotaFinal"
         Public Shared NotaExame As String = "NotaExame"
         Public Shared Ordem As String = "Ordem"
         Public Shared RegistoManual As String = "RegistoManual"
         Public Shared CreatedOn As String = "CreatedOn"
         Public Shared CreatedBy As String = "CreatedBy"
         Public Shared ModifiedOn As String = "ModifiedOn"
         Public Shared ModifiedBy As String = "ModifiedBy"
         Public Shared DeletedOn As String = "DeletedOn"
         Public Shared DeletedBy As String = "DeletedBy"
         Public Shared Media As String = "Media"
         Public Shared Componente As String = "Componente"
					
		End Structure
		#End Region	
#Region "Shared Summary Methods "
      
#End Region
	End Class
End Namespace
