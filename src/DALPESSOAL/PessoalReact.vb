' Maps rows of the PessoalReact table onto SubSonic ActiveRecord objects. The first constructor
' call or Schema access builds the 23-column table description and registers it with the
' SubSonicProviderInovarPessoal provider; the column accessors and CreateQuery then read that
' shared schema. Nullable database columns appear as plain Integer, Double or DateTime properties
' that read as 0 or 1 January 1900 when the stored value is null, and each has a paired
' ...HasValue property to test for or set the null. The shared Insert and Update methods copy
' every argument onto a fresh instance and save it under the current web or thread user's name.
' Option Strict Off is what lets the getters return a Nullable value as its underlying type
' without an explicit conversion.
Option Strict Off

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Xml.Serialization
Imports Newtonsoft.Json
Imports SubSonic

Namespace LorroTix.DALPESSOAL

	''' <summary>
	''' ActiveRecord class that wraps the PessoalReact table.
	''' </summary>
	<Serializable()> _
	Public Class PessoalReact
		Inherits ActiveRecord(Of PessoalReact)
		
		''' <summary>
		''' Creates an unsaved record: the schema is ensured first so that SetDefaults and MarkNew
		''' have column definitions to work against, then the instance is flagged as new so a later
		''' Save inserts it.
		''' </summary>
		Public Sub New()
			SetSQLProps
			InitSetDefaults
			MarkNew
		End Sub
		
		''' <summary>
		''' Alternative new-record constructor. When useDatabaseDefaults is True, ForceDefaults is
		''' used in place of SetDefaults; when it is False, no defaults step runs at all, so columns
		''' start with whatever the base class leaves them as.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps
			If useDatabaseDefaults Then
				ForceDefaults
			End If
			MarkNew
		End Sub
		
		''' <summary>
		''' Thin wrapper so the parameterless, key and column constructors share one defaults step;
		''' the Boolean constructor deliberately bypasses it.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		
		''' <summary>
		''' Loads an existing row by primary key. Defaults are applied before LoadByKey, so if the
		''' base class finds no matching row the instance keeps those default values.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads a row by matching a single column to a value. The column name should be one of the
		''' strings in the Columns structure, which match the database names, not the property names
		''' (for example "PK_PessoalReact", not "Pk_PessoalReact").
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor calls this first, and Schema calls it lazily, so the table description
		''' exists before any column value is read or written.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		''' <summary>
		''' Lazily built shared schema: if BaseSchema has not been set yet, the table description is
		''' built first, so callers such as CreateQuery and the column accessors never see Nothing
		''' here.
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
		''' Builds the column list only while the inherited IsSchemaInitialized flag reports it
		''' missing, so repeated constructor calls do not rebuild or re-register the schema. Columns
		''' are added in a fixed order, and that order is the index used by the ...Column accessors
		''' further down.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("PessoalReact", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				' Queries generated from this schema qualify the table with the dbo schema name.
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPkPessoalReact As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Index 0. Database column names such as PK_PessoalReact are spelled differently
				' from the property names; lookups go through the strings in the Columns
				' structure, which keep the database spelling.
				colvarPkPessoalReact.ColumnName = "PK_PessoalReact"
				colvarPkPessoalReact.DataType = DbType.Int32
				colvarPkPessoalReact.MaxLength = 0
				' The database generates the key, which is why Insert never assigns
				' Pk_PessoalReact and only Update sets it.
				colvarPkPessoalReact.AutoIncrement = true
				colvarPkPessoalReact.IsNullable = false
				colvarPkPessoalReact.IsPrimaryKey = true
				colvarPkPessoalReact.IsForeignKey = false
				colvarPkPessoalReact.IsReadOnly = false
				schemaTable.Columns.Add(colvarPkPessoalReact)
				
				Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Index 1. Declared nullable, so the Fk_Pessoal property has a HasValue companion;
				' the schema describes it as a plain integer column rather than a flagged foreign
				' key.
				colvarFkPessoal.ColumnName = "FK_Pessoal"
				colvarFkPessoal.DataType = DbType.Int32
				colvarFkPessoal.MaxLength = 0
				colvarFkPessoal.AutoIncrement = false
				colvarFkPessoal.IsNullable = true
				colvarFkPessoal.IsPrimaryKey = false
				colvarFkPessoal.IsForeignKey = false
				colvarFkPessoal.IsReadOnly = false
				schemaTable.Columns.Add(colvarFkPessoal)
				
				Dim colvarAnoLetivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Index 2, a nullable Int32 exposed through AnoLetivo and AnoLetivoHasValue.
				colvarAnoLetivo.ColumnName = "AnoLetivo"
				colvarAnoLetivo.DataType = DbType.Int32
				colvarAnoLetivo.MaxLength = 0
				colvarAnoLetivo.AutoIncrement = false
				colvarAnoLetivo.IsNullable = true
				colvarAnoLetivo.IsPrimaryKey = false
				colvarAnoLetivo.IsForeignKey = false
				colvarAnoLetivo.IsReadOnly = false
				schemaTable.Columns.Add(colvarAnoLetivo)
				
				Dim colvarTotalDeHoras As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Index 3. Double columns carry no length, so MaxLength stays 0 here and for the
				' twelve month columns that follow.
				colvarTotalDeHoras.ColumnName = "TotalDeHoras"
				colvarTotalDeHoras.DataType = DbType.Double
				colvarTotalDeHoras.MaxLength = 0
				colvarTotalDeHoras.AutoIncrement = false
				colvarTotalDeHoras.IsNullable = true
				colvarTotalDeHoras.IsPrimaryKey = false
				colvarTotalDeHoras.IsForeignKey = false
				colvarTotalDeHoras.IsReadOnly = false
				schemaTable.Columns.Add(colvarTotalDeHoras)
				
				Dim colvarSetembro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Index 4. The month columns run Setembro through Agosto at indexes 4 to 15, and
				' both the Insert parameter list and the ...Column accessors follow this same
				' order.
				colvarSetembro.ColumnName = "Setembro"
				colvarSetembro.DataType = DbType.Double
				colvarSetembro.MaxLength = 0
				colvarSetembro.AutoIncrement = false
				colvarSetembro.IsNullable = true
				colvarSetembro.IsPrimaryKey = false
				colvarSetembro.IsForeignKey = false
				colvarSetembro.IsReadOnly = false
				schemaTable.Columns.Add(colvarSetembro)
				
				Dim colvarOutubro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarOutubro.ColumnName = "Outubro"
				colvarOutubro.DataType = DbType.Double
				colvarOutubro.MaxLength = 0
				colvarOutubro.AutoIncrement = false
				colvarOutubro.IsNullable = true
				colvarOutubro.IsPrimaryKey = false
				colvarOutubro.IsForeignKey = false
				colvarOutubro.IsReadOnly = false
				schemaTable.Columns.Add(colvarOutubro)
				
				Dim colvarNovembro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNovembro.ColumnName = "Novembro"
				colvarNovembro.DataType = DbType.Double
				colvarNovembro.MaxLength = 0
				colvarNovembro.AutoIncrement = false
				colvarNovembro.IsNullable = true
				colvarNovembro.IsPrimaryKey = false
				colvarNovembro.IsForeignKey = false
				colvarNovembro.IsReadOnly = false
				schemaTable.Columns.Add(colvarNovembro)
				
				Dim colvarDezembro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDezembro.ColumnName = "Dezembro"
				colvarDezembro.DataType = DbType.Double
				colvarDezembro.MaxLength = 0
				colvarDezembro.AutoIncrement = false
				colvarDezembro.IsNullable = true
				colvarDezembro.IsPrimaryKey = false
				colvarDezembro.IsForeignKey = false
				colvarDezembro.IsReadOnly = false
				schemaTable.Columns.Add(colvarDezembro)
				
				Dim colvarJaneiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Index 8. Janeiro follows Dezembro in the column order, so any code that walks
				' the month columns by index sees them starting from Setembro rather than from the
				' calendar start.
				colvarJaneiro.ColumnName = "Janeiro"
				colvarJaneiro.DataType = DbType.Double
				colvarJaneiro.MaxLength = 0
				colvarJaneiro.AutoIncrement = false
				colvarJaneiro.IsNullable = true
				colvarJaneiro.IsPrimaryKey = false
				colvarJaneiro.IsForeignKey = false
				colvarJaneiro.IsReadOnly = false
				schemaTable.Columns.Add(colvarJaneiro)
				
				Dim colvarFevereiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFevereiro.ColumnName = "Fevereiro"
				colvarFevereiro.DataType = DbType.Double
				colvarFevereiro.MaxLength = 0
				colvarFevereiro.AutoIncrement = false
				colvarFevereiro.IsNullable = true
				colvarFevereiro.IsPrimaryKey = false
				colvarFevereiro.IsForeignKey = false
				colvarFevereiro.IsReadOnly = false
				schemaTable.Columns.Add(colvarFevereiro)
				
				Dim colvarMarco As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarMarco.ColumnName = "Marco"
				colvarMarco.DataType = DbType.Double
				colvarMarco.MaxLength = 0
				colvarMarco.AutoIncrement = false
				colvarMarco.IsNullable = true
				colvarMarco.IsPrimaryKey = false
				colvarMarco.IsForeignKey = false
				colvarMarco.IsReadOnly = false
				schemaTable.Columns.Add(colvarMarco)
				
				Dim colvarAbril As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAbril.ColumnName = "Abril"
				colvarAbril.DataType = DbType.Double
				colvarAbril.MaxLength = 0
				colvarAbril.AutoIncrement = false
				colvarAbril.IsNullable = true
				colvarAbril.IsPrimaryKey = false
				colvarAbril.IsForeignKey = false
				colvarAbril.IsReadOnly = false
				schemaTable.Columns.Add(colvarAbril)
				
				Dim colvarMaio As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarMaio.ColumnName = "Maio"
				colvarMaio.DataType = DbType.Double
				colvarMaio.MaxLength = 0
				colvarMaio.AutoIncrement = false
				colvarMaio.IsNullable = true
				colvarMaio.IsPrimaryKey = false
				colvarMaio.IsForeignKey = false
				colvarMaio.IsReadOnly = false
				schemaTable.Columns.Add(colvarMaio)
				
				Dim colvarJunho As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarJunho.ColumnName = "Junho"
				colvarJunho.DataType = DbType.Double
				colvarJunho.MaxLength = 0
				colvarJunho.AutoIncrement = false
				colvarJunho.IsNullable = true
				colvarJunho.IsPrimaryKey = false
				colvarJunho.IsForeignKey = false
				colvarJunho.IsReadOnly = false
				schemaTable.Columns.Add(colvarJunho)
				
				Dim colvarJulho As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarJulho.ColumnName = "Julho"
				colvarJulho.DataType = DbType.Double
				colvarJulho.MaxLength = 0
				colvarJulho.AutoIncrement = false
				colvarJulho.IsNullable = true
				colvarJulho.IsPrimaryKey = false
				colvarJulho.IsForeignKey = false
				colvarJulho.IsReadOnly = false
				schemaTable.Columns.Add(colvarJulho)
				
				Dim colvarAgosto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Index 15, the last of the twelve month columns.
				colvarAgosto.ColumnName = "Agosto"
				colvarAgosto.DataType = DbType.Double
				colvarAgosto.MaxLength = 0
				colvarAgosto.AutoIncrement = false
				colvarAgosto.IsNullable = true
				colvarAgosto.IsPrimaryKey = false
				colvarAgosto.IsForeignKey = false
				colvarAgosto.IsReadOnly = false
				schemaTable.Columns.Add(colvarAgosto)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Index 16. The audit columns come in On/By pairs: a nullable DateTime followed by
				' a nullable AnsiString.
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				schemaTable.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' The By columns are limited to 250 characters; longer values passed to the
				' setters or to Insert are not trimmed by this class.
				colvarCreatedBy.MaxLength = 250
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
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				schemaTable.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = false
				colvarDeletedOn.IsNullable = true
				colvarDeletedOn.IsPrimaryKey = false
				colvarDeletedOn.IsForeignKey = false
				colvarDeletedOn.IsReadOnly = false
				schemaTable.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = false
				colvarDeletedBy.IsNullable = true
				colvarDeletedBy.IsPrimaryKey = false
				colvarDeletedBy.IsForeignKey = false
				colvarDeletedBy.IsReadOnly = false
				schemaTable.Columns.Add(colvarDeletedBy)
				
				Dim colvarFkReactEixo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Index 22, the final column; it is added after the audit columns, so its accessor
				' index is 22 even though it is an integer key-like column like Fk_Pessoal at
				' index 1.
				colvarFkReactEixo.ColumnName = "FK_ReactEixo"
				colvarFkReactEixo.DataType = DbType.Int32
				colvarFkReactEixo.MaxLength = 0
				colvarFkReactEixo.AutoIncrement = false
				colvarFkReactEixo.IsNullable = true
				colvarFkReactEixo.IsPrimaryKey = false
				colvarFkReactEixo.IsForeignKey = false
				colvarFkReactEixo.IsReadOnly = false
				schemaTable.Columns.Add(colvarFkReactEixo)
				
				' Storing the finished table in BaseSchema is what the Schema property checks, so
				' after this line the lazy build in Schema is skipped.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("PessoalReact",schemaTable)
			End If
		End Sub
		
		''' <summary>
		''' Goes through the Schema property rather than BaseSchema, so calling this before any
		''' instance exists still builds the schema first.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return new Query(Schema)
		End Function
		
		#Region "Props"
		
		''' <summary>
		''' The XML attribute name uses the property spelling, so serialized output differs in case
		''' from the database column name PK_PessoalReact.
		''' </summary>
		<XmlAttribute("Pk_PessoalReact")> _
		Public Property Pk_PessoalReact() As Integer
			Get
				' Read as a non-nullable Integer, unlike the other numeric columns, because the
				' key column is declared not nullable; no HasValue companion exists for it.
				Return GetColumnValue(Of Integer)(Columns.Pk_PessoalReact)
			End Get
			set
				SetColumnValue(Columns.Pk_PessoalReact, value)
			End Set
		End Property
		
		''' <summary>
		''' Nullable integer column exposed as a plain Integer; the setter always stores a number,
		''' so assigning through this property can never write a null.
		''' </summary>
		<XmlAttribute("Fk_Pessoal")> _
		Public Property Fk_Pessoal() As Integer
			Get
				' Reads the column as Nullable first so a database null can be told apart from a
				' stored value.
				Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
				If tmp Is Nothing Then
					' A null column reads as 0, which is indistinguishable from a stored 0; check
					' Fk_PessoalHasValue when the difference matters.
					Return 0
				Else
					' Implicit Nullable-to-Integer conversion, allowed here only because Option
					' Strict is Off; the null case has already returned above, so the conversion
					' never sees an empty value.
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.Fk_Pessoal, value)
			End Set
		End Property
		
		''' <summary>
		''' Excluded from XML so only the value property is serialized; as a result a null column is
		''' serialized as 0 by the Fk_Pessoal attribute.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_PessoalHasValue() As Boolean
		    Get
				' Checks the stored value directly rather than comparing Fk_Pessoal to 0, so a
				' real 0 reports True.
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				' The current value is read before any change so that setting True leaves an
				' existing number untouched.
				Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
			    ' Setting False always clears the column to null, whatever it held.
			    If value = false Then
			         SetColumnValue(Columns.Fk_Pessoal, Nothing)
			    Elseif value = True AND tmp is Nothing
			         SetColumnValue(Columns.Fk_Pessoal, 0)
			    End If
			End Set
		End Property
		
		''' <summary>
		''' Same null-as-0 pattern as Fk_Pessoal, backed by the AnoLetivo column at index 2.
		''' </summary>
		<XmlAttribute("AnoLetivo")> _
		Public Property AnoLetivo() As Integer
			Get
				Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLetivo)
				If tmp Is Nothing Then
					Return 0
				Else
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.AnoLetivo, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnoLetivoHasValue() As Boolean
		    Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLetivo) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLetivo)
			    If value = false Then
			         SetColumnValue(Columns.AnoLetivo, Nothing)
			    Elseif value = True AND tmp is Nothing
			         SetColumnValue(Columns.AnoLetivo, 0)
			    End If
			End Set
		End Property
		
		''' <summary>
		''' Double counterpart of the integer pattern: null reads as 0.0 and AnoLetivo-style
		''' HasValue semantics apply through TotalDeHorasHasValue.
		''' </summary>
		<XmlAttribute("TotalDeHoras")> _
		Public Property TotalDeHoras() As Double
			Get
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalDeHoras)
				If tmp Is Nothing Then
					Return 0
				Else
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.TotalDeHoras, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TotalDeHorasHasValue() As Boolean
		    Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.TotalDeHoras) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalDeHoras)
			    If value = false Then
			         SetColumnValue(Columns.TotalDeHoras, Nothing)
			    Elseif value = True AND tmp is Nothing
			         SetColumnValue(Columns.TotalDeHoras, 0)
			    End If
			End Set
		End Property
		
		''' <summary>
		''' First of twelve month properties that share one pattern: a null cell reads as 0.0,
		''' assigning any Double stores it, and the matching HasValue property is the only way
		''' through this class to set the cell back to null.
		''' </summary>
		<XmlAttribute("Setembro")> _
		Public Property Setembro() As Double
			Get
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Setembro)
				If tmp Is Nothing Then
					Return 0
				Else
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.Setembro, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property SetembroHasValue() As Boolean
		    Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Setembro) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				' If a month cell holds 3.5, setting SetembroHasValue to True keeps 3.5; if it is
				' null, it becomes 0.0; setting False clears it to null in either case.
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Setembro)
			    If value = false Then
			         SetColumnValue(Columns.Setembro, Nothing)
			    Elseif value = True AND tmp is Nothing
			         SetColumnValue(Columns.Setembro, 0)
			    End If
			End Set
		End Property
		
		<XmlAttribute("Outubro")> _
		Public Property Outubro() As Double
			Get
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Outubro)
				If tmp Is Nothing Then
					Return 0
				Else
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.Outubro, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property OutubroHasValue() As Boolean
		    Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Outubro) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Outubro)
			    If value = false Then
			         SetColumnValue(Columns.Outubro, Nothing)
			    Elseif value = True AND tmp is Nothing
			         SetColumnValue(Columns.Outubro, 0)
			    End If
			End Set
		End Property
		
		<XmlAttribute("Novembro")> _
		Public Property Novembro() As Double
			Get
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Novembro)
				If tmp Is Nothing Then
					Return 0
				Else
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.Novembro, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NovembroHasValue() As Boolean
		    Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Novembro) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Novembro)
			    If value = false Then
			         SetColumnValue(Columns.Novembro, Nothing)
			    Elseif value = True AND tmp is Nothing
			         SetColumnValue(Columns.Novembro, 0)
			    End If
			End Set
		End Property
		
		<XmlAttribute("Dezembro")> _
		Public Property Dezembro() As Double
			Get
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Dezembro)
				If tmp Is Nothing Then
					Return 0
				Else
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.Dezembro, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DezembroHasValue() As Boolean
		    Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Dezembro) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Dezembro)
			    If value = false Then
			         SetColumnValue(Columns.Dezembro, Nothing)
			    Elseif value = True AND tmp is Nothing
			         SetColumnValue(Columns.Dezembro, 0)
			    End If
			End Set
		End Property
		
		''' <summary>
		''' Janeiro follows the same month pattern; its column sits at index 8 in the schema.
		''' </summary>
		<XmlAttribute("Janeiro")> _
		Public Property Janeiro() As Double
			Get
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Janeiro)
				If tmp Is Nothing Then
					Return 0
				Else
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.Janeiro, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property JaneiroHasValue() As Boolean
		    Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Janeiro) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Janeiro)
			    If value = false Then
			         SetColumnValue(Columns.Janeiro, Nothing)
			    Elseif value = True AND tmp is Nothing
			         SetColumnValue(Columns.Janeiro, 0)
			    End If
			End Set
		End Property
		
		<XmlAttribute("Fevereiro")> _
		Public Property Fevereiro() As Double
			Get
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Fevereiro)
				If tmp Is Nothing Then
					Return 0
				Else
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.Fevereiro, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property FevereiroHasValue() As Boolean
		    Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Fevereiro) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Fevereiro)
			    If value = false Then
			         SetColumnValue(Columns.Fevereiro, Nothing)
			    Elseif value = True AND tmp is Nothing
			         SetColumnValue(Columns.Fevereiro, 0)
			    End If
			End Set
		End Property
		
		<XmlAttribute("Marco")> _
		Public Property Marco() As Double
			Get
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Marco)
				If tmp Is Nothing Then
					Return 0
				Else
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.Marco, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property MarcoHasValue() As Boolean
		    Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Marco) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Marco)
			    If value = false Then
			         SetColumnValue(Columns.Marco, Nothing)
			    Elseif value = True AND tmp is Nothing
			         SetColumnValue(Columns.Marco, 0)
			    End If
			End Set
		End Property
		
		<XmlAttribute("Abril")> _
		Public Property Abril() As Double
			Get
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Abril)
				If tmp Is Nothing Then
					Return 0
				Else
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.Abril, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AbrilHasValue() As Boolean
		    Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Abril) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Abril)
			    If value = false Then
			         SetColumnValue(Columns.Abril, Nothing)
			    Elseif value = True AND tmp is Nothing
			         SetColumnValue(Columns.Abril, 0)
			    End If
			End Set
		End Property
		
		<XmlAttribute("Maio")> _
		Public Property Maio() As Double
			Get
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Maio)
				If tmp Is Nothing Then
					Return 0
				Else
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.Maio, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property MaioHasValue() As Boolean
		    Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Maio) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Maio)
			    If value = false Then
			         SetColumnValue(Columns.Maio, Nothing)
			    Elseif value = True AND tmp is Nothing
			         SetColumnValue(Columns.Maio, 0)
			    End If
			End Set
		End Property
		
		<XmlAttribute("Junho")> _
		Public Property Junho() As Double
			Get
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Junho)
				If tmp Is Nothing Then
					Return 0
				Else
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.Junho, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property JunhoHasValue() As Boolean
		    Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Junho) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Junho)
			    If value = false Then
			         SetColumnValue(Columns.Junho, Nothing)
			    Elseif value = True AND tmp is Nothing
			         SetColumnValue(Columns.Junho, 0)
			    End If
			End Set
		End Property
		
		<XmlAttribute("Julho")> _
		Public Property Julho() As Double
			Get
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Julho)
				If tmp Is Nothing Then
					Return 0
				Else
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.Julho, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property JulhoHasValue() As Boolean
		    Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Julho) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Julho)
			    If value = false Then
			         SetColumnValue(Columns.Julho, Nothing)
			    Elseif value = True AND tmp is Nothing
			         SetColumnValue(Columns.Julho, 0)
			    End If
			End Set
		End Property
		
		''' <summary>
		''' Last month property, backed by the column at index 15.
		''' </summary>
		<XmlAttribute("Agosto")> _
		Public Property Agosto() As Double
			Get
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Agosto)
				If tmp Is Nothing Then
					Return 0
				Else
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.Agosto, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AgostoHasValue() As Boolean
		    Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Agosto) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Agosto)
			    If value = false Then
			         SetColumnValue(Columns.Agosto, Nothing)
			    Elseif value = True AND tmp is Nothing
			         SetColumnValue(Columns.Agosto, 0)
			    End If
			End Set
		End Property
		
		''' <summary>
		''' DateTime audit column; a null stored value reads back as the fixed date 1 January 1900
		''' rather than DateTime.MinValue.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim tmp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If tmp Is Nothing Then
					' Callers comparing against this sentinel should use CreatedOnHasValue
					' instead, since a row could also genuinely hold 1 January 1900.
					Return New DateTime(1900, 1, 1)
				Else
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
		    Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				Dim tmp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			    If value = false Then
			         SetColumnValue(Columns.CreatedOn, Nothing)
			    Elseif value = True AND tmp is Nothing
			         ' Setting CreatedOnHasValue to True on a null column stores the same 1
			         ' January 1900 sentinel the getter returns, after which CreatedOn is
			         ' unchanged but CreatedOnHasValue reports True.
			         SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			    End If
			End Set
		End Property
		
		''' <summary>
		''' String columns need no HasValue companion: the getter returns the stored string, which
		''' may be Nothing when the column is null.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			set
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		''' <summary>
		''' Same sentinel-date pattern as CreatedOn, for the ModifiedOn column at index 18.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim tmp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If tmp Is Nothing Then
					Return New DateTime(1900, 1, 1)
				Else
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
		    Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				Dim tmp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			    If value = false Then
			         SetColumnValue(Columns.ModifiedOn, Nothing)
			    Elseif value = True AND tmp is Nothing
			         SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
			    End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			set
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		''' <summary>
		''' Same sentinel-date pattern, for DeletedOn at index 20; a null DeletedOn and the sentinel
		''' read identically through this getter.
		''' </summary>
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
				Dim tmp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If tmp Is Nothing Then
					Return New DateTime(1900, 1, 1)
				Else
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
		    Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				Dim tmp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
			    If value = false Then
			         SetColumnValue(Columns.DeletedOn, Nothing)
			    Elseif value = True AND tmp is Nothing
			         SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
			    End If
			End Set
		End Property
		
		''' <summary>
		''' Plain string passthrough for the DeletedBy column; Nothing is stored and returned as is.
		''' </summary>
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			set
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
		
		''' <summary>
		''' Nullable integer column at index 22 exposed with the same null-as-0 rule as Fk_Pessoal.
		''' </summary>
		<XmlAttribute("Fk_ReactEixo")> _
		Public Property Fk_ReactEixo() As Integer
			Get
				Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ReactEixo)
				If tmp Is Nothing Then
					Return 0
				Else
					Return tmp
				End If
			End Get
			set
				SetColumnValue(Columns.Fk_ReactEixo, value)
			End Set
		End Property
		
		''' <summary>
		''' Follows the same rules as the other HasValue properties: False clears to null, True on a
		''' null column stores 0, and True on an existing value leaves it alone.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_ReactEixoHasValue() As Boolean
		    Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ReactEixo) Is Nothing Then
		    		 Return False
				Else
					Return True
				End If
			End Get
			set
				Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ReactEixo)
			    If value = false Then
			         SetColumnValue(Columns.Fk_ReactEixo, Nothing)
			    Elseif value = True AND tmp is Nothing
			         SetColumnValue(Columns.Fk_ReactEixo, 0)
			    End If
			End Set
		End Property
		
		#End Region
		
		#Region "Methods"
		
		Public Shared Sub Insert(ByVal varFk_Pessoal as Integer, ByVal varAnoLetivo as Integer, ByVal varTotalDeHoras as Double, ByVal varSetembro as Double, ByVal varOutubro as Double, ByVal varNovembro as Double, ByVal varDezembro as Double, ByVal varJaneiro as Double, ByVal varFevereiro as Double, ByVal varMarco as Double, ByVal varAbril as Double, ByVal varMaio as Double, ByVal varJunho as Double, ByVal varJulho as Double, ByVal varAgosto as Double, ByVal varCreatedOn as DateTime, ByVal varCreatedBy as String, ByVal varModifiedOn as DateTime, ByVal varModifiedBy as String, ByVal varDeletedOn as DateTime, ByVal varDeletedBy as String, ByVal varFk_ReactEixo as Integer)
			' The parameterless constructor marks the instance as new and applies defaults, and
			' the assignments below then overwrite every column except the key.
			Dim item As PessoalReact = New PessoalReact()
			item.Fk_Pessoal  = varFk_Pessoal
			item.AnoLetivo  = varAnoLetivo
			item.TotalDeHoras  = varTotalDeHoras
			item.Setembro  = varSetembro
			item.Outubro  = varOutubro
			item.Novembro  = varNovembro
			item.Dezembro  = varDezembro
			item.Janeiro  = varJaneiro
			item.Fevereiro  = varFevereiro
			item.Marco  = varMarco
			item.Abril  = varAbril
			item.Maio  = varMaio
			item.Junho  = varJunho
			item.Julho  = varJulho
			item.Agosto  = varAgosto
			' The audit dates are taken from the caller as given; this method does not stamp them
			' with the current time itself.
			item.CreatedOn  = varCreatedOn
			item.CreatedBy  = varCreatedBy
			item.ModifiedOn  = varModifiedOn
			item.ModifiedBy  = varModifiedBy
			item.DeletedOn  = varDeletedOn
			item.DeletedBy  = varDeletedBy
			item.Fk_ReactEixo  = varFk_ReactEixo
			' Picks the user name to pass to Save: the web request's user when running inside a
			' request, otherwise the current thread principal's identity name.
			If (System.Web.HttpContext.Current IsNot Nothing) Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				' Outside a web request this relies on Thread.CurrentPrincipal having an identity
				' to read the name from.
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Writes all columns of an existing row identified by varPk_PessoalReact without loading
		''' it first, so every column is overwritten, including the Created and Deleted audit
		''' fields, with the arguments supplied.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_PessoalReact as Integer, ByVal varFk_Pessoal as Integer, ByVal varAnoLetivo as Integer, ByVal varTotalDeHoras as Double, ByVal varSetembro as Double, ByVal varOutubro as Double, ByVal varNovembro as Double, ByVal varDezembro as Double, ByVal varJaneiro as Double, ByVal varFevereiro as Double, ByVal varMarco as Double, ByVal varAbril as Double, ByVal varMaio as Double, ByVal varJunho as Double, ByVal varJulho as Double, ByVal varAgosto as Double, ByVal varCreatedOn as DateTime, ByVal varCreatedBy as String, ByVal varModifiedOn as DateTime, ByVal varModifiedBy as String, ByVal varDeletedOn as DateTime, ByVal varDeletedBy as String, ByVal varFk_ReactEixo as Integer)
			' Starts from a fresh instance rather than loading the row, which is why the
			' new-record flag must be cleared before saving.
			Dim item As PessoalReact = New PessoalReact()
			' Only Update assigns the key; it identifies which row the save targets.
			item.Pk_PessoalReact  = varPk_PessoalReact
			item.Fk_Pessoal  = varFk_Pessoal
			item.AnoLetivo  = varAnoLetivo
			item.TotalDeHoras  = varTotalDeHoras
			item.Setembro  = varSetembro
			item.Outubro  = varOutubro
			item.Novembro  = varNovembro
			item.Dezembro  = varDezembro
			item.Janeiro  = varJaneiro
			item.Fevereiro  = varFevereiro
			item.Marco  = varMarco
			item.Abril  = varAbril
			item.Maio  = varMaio
			item.Junho  = varJunho
			item.Julho  = varJulho
			item.Agosto  = varAgosto
			item.CreatedOn  = varCreatedOn
			item.CreatedBy  = varCreatedBy
			item.ModifiedOn  = varModifiedOn
			item.ModifiedBy  = varModifiedBy
			item.DeletedOn  = varDeletedOn
			item.DeletedBy  = varDeletedBy
			item.Fk_ReactEixo  = varFk_ReactEixo
			' Clearing IsNew makes SubSonic's Save treat the instance as an existing row and issue
			' an update keyed on Pk_PessoalReact instead of an insert.
			item.IsNew = false
			' Same user-name selection as Insert, so both paths record the caller the same way.
			If (System.Web.HttpContext.Current IsNot Nothing) Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Each ...Column accessor returns a schema column by position; the positions mirror the
		''' order of Columns.Add calls in GetTableSchema, so reordering those calls would make these
		''' accessors return the wrong columns.
		''' </summary>
		Public Shared ReadOnly Property Pk_PessoalReactColumn() As TableSchema.TableColumn
			Get
				' Goes through Schema, so using these accessors before any instance exists still
				' triggers the schema build.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoLetivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property TotalDeHorasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property SetembroColumn() As TableSchema.TableColumn
			Get
				' Index 4 is Setembro because the month columns were added starting from Setembro.
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property OutubroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property NovembroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property DezembroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property JaneiroColumn() As TableSchema.TableColumn
			Get
				' Index 8 is Janeiro, the fifth month column in the September-first order.
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property FevereiroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property MarcoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property AbrilColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property MaioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property JunhoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property JulhoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property AgostoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Indexes 16 to 21 are the three On/By audit pairs, in Created, Modified, Deleted
				' order.
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(21)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ReactEixoColumn() As TableSchema.TableColumn
			Get
				' The highest index, 22, matching the last column added to the schema.
				Return Schema.Columns(22)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column name strings used by the property getters and setters; these
		''' are the names to pass to the column-name constructor.
		''' </summary>
		Public Structure Columns
		 ''' <summary>
		 ''' A Visual Basic structure must declare at least one instance member, so this field
		 ''' exists only to make the structure valid; the names themselves are all Shared.
		 ''' </summary>
		 Dim x As Integer
		 ''' <summary>
		 ''' The value keeps the database spelling PK_PessoalReact while the field uses the property
		 ''' spelling; changing the value would break every lookup of the key column.
		 ''' </summary>
		 Public Shared Pk_PessoalReact As String = "PK_PessoalReact"
		 ''' <summary>
		 ''' The FK prefix is upper case in the value, matching the column name given in
		 ''' GetTableSchema.
		 ''' </summary>
		 Public Shared Fk_Pessoal As String = "FK_Pessoal"
		 Public Shared AnoLetivo As String = "AnoLetivo"
		 Public Shared TotalDeHoras As String = "TotalDeHoras"
		 Public Shared Setembro As String = "Setembro"
		 Public Shared Outubro As String = "Outubro"
		 Public Shared Novembro As String = "Novembro"
		 Public Shared Dezembro As String = "Dezembro"
		 Public Shared Janeiro As String = "Janeiro"
		 Public Shared Fevereiro As String = "Fevereiro"
		 ''' <summary>
		 ''' The value must stay identical to the ColumnName set for index 10 in GetTableSchema,
		 ''' since both name the same column.
		 ''' </summary>
		 Public Shared Marco As String = "Marco"
		 Public Shared Abril As String = "Abril"
		 Public Shared Maio As String = "Maio"
		 Public Shared Junho As String = "Junho"
		 Public Shared Julho As String = "Julho"
		 Public Shared Agosto As String = "Agosto"
		 ''' <summary>
		 ''' The audit column names are spelled the same in the database and in the properties.
		 ''' </summary>
		 Public Shared CreatedOn As String = "CreatedOn"
		 Public Shared CreatedBy As String = "CreatedBy"
		 Public Shared ModifiedOn As String = "ModifiedOn"
		 Public Shared ModifiedBy As String = "ModifiedBy"
		 Public Shared DeletedOn As String = "DeletedOn"
		 Public Shared DeletedBy As String = "DeletedBy"
		 ''' <summary>
		 ''' Like Fk_Pessoal, the value uses the upper-case FK prefix of the database column, unlike
		 ''' the Fk_ReactEixo property name.
		 ''' </summary>
		 Public Shared Fk_ReactEixo As String = "FK_ReactEixo"
		End Structure
		
		#End Region
		
		
	End Class
End Namespace
