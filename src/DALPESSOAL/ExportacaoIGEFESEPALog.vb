' Maps one row of the dbo table ExportacaoIGEFESEPALog onto a SubSonic ActiveRecord, so callers
' can load, edit, serialize and save export log entries through typed properties. The shared table
' description is built once by GetTableSchema, kept in BaseSchema and registered with the named
' data provider. Every constructor, Schema, CreateQuery and the *Column properties reach it first
' through SetSQLProps. Instance properties read and write cells by the names held in the Columns
' structure, and they turn NULL integers, dates and booleans into 0, 1900-01-01 and False. Paired
' HasValue properties let callers see or set real NULLs. The shared Insert and Update helpers fill
' a fresh record from their arguments and save it under the current web or thread user name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Serializable and built on ActiveRecord(Of itself), which holds the row's cell values and the
    ''' load and save logic. This class adds only the table layout and typed access on top of it.
    ''' </summary>
    <Serializable()> _
	Public Class ExportacaoIGEFESEPALog
        Inherits ActiveRecord(Of ExportacaoIGEFESEPALog)
		''' <summary>
		''' Builds a blank record for inserting. The schema is built first so that SetDefaults can
		''' read column defaults from it, and MarkNew makes a later Save insert a row rather than
		''' update one.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' With useDatabaseDefaults True, ForceDefaults fills the cells from the database defaults.
		''' With False, no defaults are applied at all, unlike the parameterless constructor, so
		''' every cell starts empty. In both cases the record is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		''' <summary>
		''' Only applies the base class defaults. The constructors call it right after SetSQLProps,
		''' so the schema it reads is already built.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by its primary key value. Defaults are set first and are then
		''' overwritten by whatever LoadByKey reads. MarkNew is not called on this path.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row whose column columnName equals columnValue. columnName should be one of
		''' the strings in Columns, for example Columns.NomeFicheiro, because those match the
		''' ColumnName values declared in GetTableSchema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Entry point that runs before any schema access. It only delegates to GetTableSchema,
		''' which does nothing once the schema is built, so repeated calls are cheap.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
        ''' <summary>
        ''' Lazy accessor for the shared table description. The first read, while BaseSchema is
        ''' still Nothing, triggers the build; later reads return the cached table.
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
		''' Builds the column list once, guarded by IsSchemaInitialized. The order of the
		''' Columns.Add calls fixes each column's index, and the *Column properties read
		''' Schema.Columns(0) through (21) by those positions. Inserting or reordering a column here
		''' therefore means renumbering them. Each ColumnName must also equal the matching string in
		''' Columns, because the getters and setters look up cells by those strings.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("ExportacaoIGEFESEPALog", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPkExportacaoIGEFESEPALog As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Identity primary key: AutoIncrement is True and the column is not nullable. A
				' new row gets this value from the database on insert, which is why Insert takes
				' no key argument.
				colvarPkExportacaoIGEFESEPALog.ColumnName = "PK_ExportacaoIGEFESEPALog"
				colvarPkExportacaoIGEFESEPALog.DataType = DbType.Int32
				colvarPkExportacaoIGEFESEPALog.MaxLength = 0
				colvarPkExportacaoIGEFESEPALog.AutoIncrement = True
				colvarPkExportacaoIGEFESEPALog.IsNullable = False
				colvarPkExportacaoIGEFESEPALog.IsPrimaryKey = True
				colvarPkExportacaoIGEFESEPALog.IsForeignKey = False
				colvarPkExportacaoIGEFESEPALog.IsReadOnly = False
				schemaTable.Columns.Add(colvarPkExportacaoIGEFESEPALog)
				
				Dim colvarFkExportacaoIGEFE As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Nullable integer. The Fk_ExportacaoIGEFE property maps NULL to 0, and
				' Fk_ExportacaoIGEFEHasValue exposes the real nullness.
				colvarFkExportacaoIGEFE.ColumnName = "FK_ExportacaoIGEFE"
				colvarFkExportacaoIGEFE.DataType = DbType.Int32
				colvarFkExportacaoIGEFE.MaxLength = 0
				colvarFkExportacaoIGEFE.AutoIncrement = False
				colvarFkExportacaoIGEFE.IsNullable = True
				colvarFkExportacaoIGEFE.IsPrimaryKey = False
				colvarFkExportacaoIGEFE.IsForeignKey = False
				colvarFkExportacaoIGEFE.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkExportacaoIGEFE)
				
				Dim colvarVersaoSoftware As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarVersaoSoftware.ColumnName = "VersaoSoftware"
				' AnsiString columns are non-Unicode text, and MaxLength is their width in
				' characters. The widths are 50 here, 255 for DescricaoBancoEscola and Utilizador,
				' and 250 for CreatedBy, ModifiedBy and DeletedBy.
				colvarVersaoSoftware.DataType = DbType.AnsiString
				colvarVersaoSoftware.MaxLength = 50
				colvarVersaoSoftware.AutoIncrement = False
				colvarVersaoSoftware.IsNullable = True
				colvarVersaoSoftware.IsPrimaryKey = False
				colvarVersaoSoftware.IsForeignKey = False
				colvarVersaoSoftware.IsReadOnly = False
				schemaTable.Columns.Add(colvarVersaoSoftware)
				
				Dim colvarIBANEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIBANEscola.ColumnName = "IBANEscola"
				colvarIBANEscola.DataType = DbType.AnsiString
				colvarIBANEscola.MaxLength = 50
				colvarIBANEscola.AutoIncrement = False
				colvarIBANEscola.IsNullable = True
				colvarIBANEscola.IsPrimaryKey = False
				colvarIBANEscola.IsForeignKey = False
				colvarIBANEscola.IsReadOnly = False
				schemaTable.Columns.Add(colvarIBANEscola)
				
				Dim colvarSWIFTEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarSWIFTEscola.ColumnName = "SWIFTEscola"
				colvarSWIFTEscola.DataType = DbType.AnsiString
				colvarSWIFTEscola.MaxLength = 50
				colvarSWIFTEscola.AutoIncrement = False
				colvarSWIFTEscola.IsNullable = True
				colvarSWIFTEscola.IsPrimaryKey = False
				colvarSWIFTEscola.IsForeignKey = False
				colvarSWIFTEscola.IsReadOnly = False
				schemaTable.Columns.Add(colvarSWIFTEscola)
				
				Dim colvarDescricaoBancoEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDescricaoBancoEscola.ColumnName = "DescricaoBancoEscola"
				colvarDescricaoBancoEscola.DataType = DbType.AnsiString
				colvarDescricaoBancoEscola.MaxLength = 255
				colvarDescricaoBancoEscola.AutoIncrement = False
				colvarDescricaoBancoEscola.IsNullable = True
				colvarDescricaoBancoEscola.IsPrimaryKey = False
				colvarDescricaoBancoEscola.IsForeignKey = False
				colvarDescricaoBancoEscola.IsReadOnly = False
				schemaTable.Columns.Add(colvarDescricaoBancoEscola)
				
				Dim colvarDataRD As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDataRD.ColumnName = "DataRD"
				' Nullable date. Like CreatedOn, ModifiedOn and DeletedOn, its property reads NULL
				' as 1900-01-01.
				colvarDataRD.DataType = DbType.DateTime
				colvarDataRD.MaxLength = 0
				colvarDataRD.AutoIncrement = False
				colvarDataRD.IsNullable = True
				colvarDataRD.IsPrimaryKey = False
				colvarDataRD.IsForeignKey = False
				colvarDataRD.IsReadOnly = False
				schemaTable.Columns.Add(colvarDataRD)
				
				Dim colvarRelatorioErros As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarRelatorioErros.ColumnName = "RelatorioErros"
				colvarRelatorioErros.DataType = DbType.Binary
				' 2147483647 is Integer.MaxValue. It is the length given to the unbounded binary
				' columns RelatorioErros and Ficheiro and to the text column
				' RelatorioEnvioFicheiro.
				colvarRelatorioErros.MaxLength = 2147483647
				colvarRelatorioErros.AutoIncrement = False
				colvarRelatorioErros.IsNullable = True
				colvarRelatorioErros.IsPrimaryKey = False
				colvarRelatorioErros.IsForeignKey = False
				colvarRelatorioErros.IsReadOnly = False
				schemaTable.Columns.Add(colvarRelatorioErros)
				
				Dim colvarFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFicheiro.ColumnName = "Ficheiro"
				colvarFicheiro.DataType = DbType.Binary
				colvarFicheiro.MaxLength = 2147483647
				colvarFicheiro.AutoIncrement = False
				colvarFicheiro.IsNullable = True
				colvarFicheiro.IsPrimaryKey = False
				colvarFicheiro.IsForeignKey = False
				colvarFicheiro.IsReadOnly = False
				schemaTable.Columns.Add(colvarFicheiro)
				
				Dim colvarNomeFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNomeFicheiro.ColumnName = "NomeFicheiro"
				colvarNomeFicheiro.DataType = DbType.AnsiString
				colvarNomeFicheiro.MaxLength = 50
				colvarNomeFicheiro.AutoIncrement = False
				colvarNomeFicheiro.IsNullable = True
				colvarNomeFicheiro.IsPrimaryKey = False
				colvarNomeFicheiro.IsForeignKey = False
				colvarNomeFicheiro.IsReadOnly = False
				schemaTable.Columns.Add(colvarNomeFicheiro)
				
				Dim colvarEnderecoIP As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarEnderecoIP.ColumnName = "EnderecoIP"
				colvarEnderecoIP.DataType = DbType.AnsiString
				colvarEnderecoIP.MaxLength = 50
				colvarEnderecoIP.AutoIncrement = False
				colvarEnderecoIP.IsNullable = True
				colvarEnderecoIP.IsPrimaryKey = False
				colvarEnderecoIP.IsForeignKey = False
				colvarEnderecoIP.IsReadOnly = False
				schemaTable.Columns.Add(colvarEnderecoIP)
				
				Dim colvarUtilizador As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarUtilizador.ColumnName = "Utilizador"
				colvarUtilizador.DataType = DbType.AnsiString
				colvarUtilizador.MaxLength = 255
				colvarUtilizador.AutoIncrement = False
				colvarUtilizador.IsNullable = True
				colvarUtilizador.IsPrimaryKey = False
				colvarUtilizador.IsForeignKey = False
				colvarUtilizador.IsReadOnly = False
				schemaTable.Columns.Add(colvarUtilizador)
				
				Dim colvarEnviouFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarEnviouFicheiro.ColumnName = "EnviouFicheiro"
				' Nullable boolean. EnviouFicheiro and EnvioComSucesso both read NULL as False.
				colvarEnviouFicheiro.DataType = DbType.Boolean
				colvarEnviouFicheiro.MaxLength = 0
				colvarEnviouFicheiro.AutoIncrement = False
				colvarEnviouFicheiro.IsNullable = True
				colvarEnviouFicheiro.IsPrimaryKey = False
				colvarEnviouFicheiro.IsForeignKey = False
				colvarEnviouFicheiro.IsReadOnly = False
				schemaTable.Columns.Add(colvarEnviouFicheiro)
				
				Dim colvarEnvioComSucesso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarEnvioComSucesso.ColumnName = "EnvioComSucesso"
				colvarEnvioComSucesso.DataType = DbType.Boolean
				colvarEnvioComSucesso.MaxLength = 0
				colvarEnvioComSucesso.AutoIncrement = False
				colvarEnvioComSucesso.IsNullable = True
				colvarEnvioComSucesso.IsPrimaryKey = False
				colvarEnvioComSucesso.IsForeignKey = False
				colvarEnvioComSucesso.IsReadOnly = False
				schemaTable.Columns.Add(colvarEnvioComSucesso)
				
				Dim colvarRelatorioEnvioFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarRelatorioEnvioFicheiro.ColumnName = "RelatorioEnvioFicheiro"
				colvarRelatorioEnvioFicheiro.DataType = DbType.AnsiString
				colvarRelatorioEnvioFicheiro.MaxLength = 2147483647
				colvarRelatorioEnvioFicheiro.AutoIncrement = False
				colvarRelatorioEnvioFicheiro.IsNullable = True
				colvarRelatorioEnvioFicheiro.IsPrimaryKey = False
				colvarRelatorioEnvioFicheiro.IsForeignKey = False
				colvarRelatorioEnvioFicheiro.IsReadOnly = False
				schemaTable.Columns.Add(colvarRelatorioEnvioFicheiro)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' The CreatedOn/By, ModifiedOn/By and DeletedOn/By columns are plain nullable
				' columns here. Insert and Update take each of them as an argument and write what
				' they are given.
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 250
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarDeletedBy)
				
				Dim colvarFFEnviada As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFFEnviada.ColumnName = "FFEnviada"
				colvarFFEnviada.DataType = DbType.AnsiString
				colvarFFEnviada.MaxLength = 50
				colvarFFEnviada.AutoIncrement = False
				colvarFFEnviada.IsNullable = True
				colvarFFEnviada.IsPrimaryKey = False
				colvarFFEnviada.IsForeignKey = False
				colvarFFEnviada.IsReadOnly = False
				schemaTable.Columns.Add(colvarFFEnviada)
				
				' Storing BaseSchema is what later reads of Schema return. Registering the table
				' with the provider under its name lets queries that name the table find these
				' column definitions.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("ExportacaoIGEFESEPALog",schemaTable)
			End If
		End Sub
		
		''' <summary>
		''' Returns a query over this table. Reading Schema first makes sure the column list exists,
		''' so this works before any instance has been created.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

	    ''' <summary>
	    ''' Not nullable. Setting it is how Update points a freshly built record at an existing row.
	    ''' </summary>
	    <XmlAttribute("Pk_ExportacaoIGEFESEPALog")> _
		Public Property Pk_ExportacaoIGEFESEPALog() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_ExportacaoIGEFESEPALog)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_ExportacaoIGEFESEPALog, value)
			End Set
		End Property
		  
	    ''' <summary>
	    ''' Returns 0 when the cell is NULL, so a stored 0 and NULL look the same here; use
	    ''' Fk_ExportacaoIGEFEHasValue to tell them apart. The setter always stores a non-null
	    ''' value.
	    ''' </summary>
	    <XmlAttribute("Fk_ExportacaoIGEFE")> _
		Public Property Fk_ExportacaoIGEFE() As Integer
			Get
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ExportacaoIGEFE)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_ExportacaoIGEFE, value)
			End Set
		End Property
		  
		''' <summary>
		''' Reads whether the cell holds a value, and sets its nullness. False stores NULL. True
		''' stores 0 only when the cell is currently NULL and otherwise keeps the value. Example: on
		''' a NULL cell, setting True stores 0, after which Fk reads 0 and HasValue reads True. On a
		''' cell holding 7, setting True leaves 7, and setting False makes it NULL. XmlIgnore keeps
		''' this flag out of XML output.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_ExportacaoIGEFEHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ExportacaoIGEFE) Is Nothing
			End Get 
			Set(ByVal value As Boolean)
				Dim hasValue as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ExportacaoIGEFE)
				If value = False Then
					SetColumnValue(Columns.Fk_ExportacaoIGEFE, Nothing)
				ElseIf value And hasValue Is Nothing Then
					SetColumnValue(Columns.Fk_ExportacaoIGEFE, 0)
			    End If
		    End Set
	    End Property

	    <XmlAttribute("VersaoSoftware")> _
		Public Property VersaoSoftware() As String
			Get
				' Strings come back exactly as stored, with no placeholder for NULL. This holds
				' for every String and Byte() property in the class.
				Return GetColumnValue(Of String)(Columns.VersaoSoftware)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.VersaoSoftware, value)
			End Set
		End Property
		  
	    <XmlAttribute("IBANEscola")> _
		Public Property IBANEscola() As String
			Get
				Return GetColumnValue(Of String)(Columns.IBANEscola)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.IBANEscola, value)
			End Set
		End Property
		  
	    <XmlAttribute("SWIFTEscola")> _
		Public Property SWIFTEscola() As String
			Get
				Return GetColumnValue(Of String)(Columns.SWIFTEscola)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.SWIFTEscola, value)
			End Set
		End Property
		  
	    <XmlAttribute("DescricaoBancoEscola")> _
		Public Property DescricaoBancoEscola() As String
			Get
				Return GetColumnValue(Of String)(Columns.DescricaoBancoEscola)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DescricaoBancoEscola, value)
			End Set
		End Property
		  
	    ''' <summary>
	    ''' NULL reads as 1900-01-01, never as an empty value. The setter stores whatever it is
	    ''' given, so writing back a value that was read from a NULL cell stores 1900-01-01 instead
	    ''' of NULL. Use DataRDHasValue = False to clear the cell.
	    ''' </summary>
	    <XmlAttribute("DataRD")> _
		Public Property DataRD() As DateTime
			Get
				Dim result As DateTime
				Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRD)
				If Not columnValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DataRD, value)
			End Set
		End Property
		  
		''' <summary>
		''' Follows the same rules as Fk_ExportacaoIGEFEHasValue. The placeholder stored when a NULL
		''' cell is switched to having a value is 1900-01-01, the same value the getter substitutes.
		''' </summary>
		<XmlIgnore()> _
		Public Property DataRDHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRD) Is Nothing
			End Get 
			Set(ByVal value As Boolean)
				Dim hasValue as Nullable(Of Datetime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRD)
				If value = False Then
					SetColumnValue(Columns.DataRD, Nothing)
				ElseIf value And hasValue Is Nothing Then
					SetColumnValue(Columns.DataRD, New DateTime(1900, 1, 1))
			    End If
		    End Set
	    End Property

	    ''' <summary>
	    ''' Binary content of the error report. Unlike the value-type properties, no substitute is
	    ''' applied, so a NULL cell can surface as Nothing.
	    ''' </summary>
	    <XmlAttribute("RelatorioErros")> _
		Public Property RelatorioErros() As Byte()
			Get
				Return GetColumnValue(Of Byte())(Columns.RelatorioErros)
			End Get
			Set(ByVal value As Byte())
				SetColumnValue(Columns.RelatorioErros, value)
			End Set
		End Property
		  
	    ''' <summary>
	    ''' Binary file content, read and written with the same rules as RelatorioErros.
	    ''' </summary>
	    <XmlAttribute("Ficheiro")> _
		Public Property Ficheiro() As Byte()
			Get
				Return GetColumnValue(Of Byte())(Columns.Ficheiro)
			End Get
			Set(ByVal value As Byte())
				SetColumnValue(Columns.Ficheiro, value)
			End Set
		End Property
		  
	    <XmlAttribute("NomeFicheiro")> _
		Public Property NomeFicheiro() As String
			Get
				Return GetColumnValue(Of String)(Columns.NomeFicheiro)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NomeFicheiro, value)
			End Set
		End Property
		  
	    <XmlAttribute("EnderecoIP")> _
		Public Property EnderecoIP() As String
			Get
				Return GetColumnValue(Of String)(Columns.EnderecoIP)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.EnderecoIP, value)
			End Set
		End Property
		  
	    <XmlAttribute("Utilizador")> _
		Public Property Utilizador() As String
			Get
				Return GetColumnValue(Of String)(Columns.Utilizador)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Utilizador, value)
			End Set
		End Property
		  
	    <XmlAttribute("EnviouFicheiro")> _
		Public Property EnviouFicheiro() As Boolean
			Get
				' NULL reads as False, so False and NULL look the same; EnviouFicheiroHasValue
				' distinguishes them.
				Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EnviouFicheiro)
				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.EnviouFicheiro, value)
			End Set
		End Property
		  
		''' <summary>
		''' Setting True on a NULL cell stores False, and False is also what the getter returned
		''' before. The visible value therefore does not change, only the nullness.
		''' </summary>
		<XmlIgnore()> _
		Public Property EnviouFicheiroHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.EnviouFicheiro) Is Nothing
			End Get 
			Set(ByVal value As Boolean)
				Dim hasValue as Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EnviouFicheiro)
				If value = False Then
					SetColumnValue(Columns.EnviouFicheiro, Nothing)
				ElseIf value And hasValue Is Nothing Then
					SetColumnValue(Columns.EnviouFicheiro, False)
			    End If
		    End Set
	    End Property

	    <XmlAttribute("EnvioComSucesso")> _
		Public Property EnvioComSucesso() As Boolean
			Get
				' Same NULL-to-False mapping as EnviouFicheiro.
				Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioComSucesso)
				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.EnvioComSucesso, value)
			End Set
		End Property
		  
		''' <summary>
		''' Same rules as EnviouFicheiroHasValue, applied to EnvioComSucesso.
		''' </summary>
		<XmlIgnore()> _
		Public Property EnvioComSucessoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioComSucesso) Is Nothing
			End Get 
			Set(ByVal value As Boolean)
				Dim hasValue as Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioComSucesso)
				If value = False Then
					SetColumnValue(Columns.EnvioComSucesso, Nothing)
				ElseIf value And hasValue Is Nothing Then
					SetColumnValue(Columns.EnvioComSucesso, False)
			    End If
		    End Set
	    End Property

	    <XmlAttribute("RelatorioEnvioFicheiro")> _
		Public Property RelatorioEnvioFicheiro() As String
			Get
				Return GetColumnValue(Of String)(Columns.RelatorioEnvioFicheiro)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.RelatorioEnvioFicheiro, value)
			End Set
		End Property
		  
	    ''' <summary>
	    ''' NULL reads as 1900-01-01, with the same write-back caveat as DataRD.
	    ''' </summary>
	    <XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim result As DateTime
				Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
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
		  
		''' <summary>
		''' Switching a NULL cell to having a value stores 1900-01-01.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
			End Get 
			Set(ByVal value As Boolean)
				Dim hasValue as Nullable(Of Datetime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If value = False Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And hasValue Is Nothing Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			    End If
		    End Set
	    End Property

	    <XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
	    ''' <summary>
	    ''' NULL reads as 1900-01-01. Use ModifiedOnHasValue to detect or restore a real NULL.
	    ''' </summary>
	    <XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim result As DateTime
				Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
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
		  
		''' <summary>
		''' Same pattern as CreatedOnHasValue, applied to ModifiedOn.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
			End Get 
			Set(ByVal value As Boolean)
				Dim hasValue as Nullable(Of Datetime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If value = False Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And hasValue Is Nothing Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
			    End If
		    End Set
	    End Property

	    <XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		  
	    ''' <summary>
	    ''' NULL reads as 1900-01-01. A cleared DeletedOn is only visible through DeletedOnHasValue.
	    ''' </summary>
	    <XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
				Dim result As DateTime
				Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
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
		  
		''' <summary>
		''' Same pattern as CreatedOnHasValue, applied to DeletedOn.
		''' </summary>
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing
			End Get 
			Set(ByVal value As Boolean)
				Dim hasValue as Nullable(Of Datetime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If value = False Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And hasValue Is Nothing Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
			    End If
		    End Set
	    End Property

	    <XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
		  
	    <XmlAttribute("FFEnviada")> _
		Public Property FFEnviada() As String
			Get
				Return GetColumnValue(Of String)(Columns.FFEnviada)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.FFEnviada, value)
			End Set
		End Property
		  
	''' <summary>
	''' Builds a new record from 21 values, one for every column except the identity key, and saves
	''' it as an insert. The integer, date and boolean arguments are non-nullable, and their setters
	''' always store a value, so this helper cannot leave those columns NULL. String and byte array
	''' arguments are stored as passed.
	''' </summary>
	Public Shared Sub Insert(varFk_ExportacaoIGEFE As Integer,varVersaoSoftware As String,varIBANEscola As String,varSWIFTEscola As String,varDescricaoBancoEscola As String,varDataRD As DateTime,varRelatorioErros As Byte(),varFicheiro As Byte(),varNomeFicheiro As String,varEnderecoIP As String,varUtilizador As String,varEnviouFicheiro As Boolean,varEnvioComSucesso As Boolean,varRelatorioEnvioFicheiro As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varFFEnviada As String)
		' The parameterless constructor applies the schema defaults and marks the record new. The
		' assignments below then overwrite every column that has an argument.
		Dim item As New ExportacaoIGEFESEPALog()
		
        item.Fk_ExportacaoIGEFE = varFk_ExportacaoIGEFE
        
        item.VersaoSoftware = varVersaoSoftware
        
        item.IBANEscola = varIBANEscola
        
        item.SWIFTEscola = varSWIFTEscola
        
        item.DescricaoBancoEscola = varDescricaoBancoEscola
        
        item.DataRD = varDataRD
        
        item.RelatorioErros = varRelatorioErros
        
        item.Ficheiro = varFicheiro
        
        item.NomeFicheiro = varNomeFicheiro
        
        item.EnderecoIP = varEnderecoIP
        
        item.Utilizador = varUtilizador
        
        item.EnviouFicheiro = varEnviouFicheiro
        
        item.EnvioComSucesso = varEnvioComSucesso
        
        item.RelatorioEnvioFicheiro = varRelatorioEnvioFicheiro
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.DeletedOn = varDeletedOn
        
        item.DeletedBy = varDeletedBy
        
        item.FFEnviada = varFFEnviada
        
	    ' Outside a web request HttpContext.Current is Nothing, so the name comes from the current
	    ' thread's principal instead. Either way, that name is what Save receives as the acting
	    ' user.
	    If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    ''' <summary>
    ''' Overwrites the row whose key is varPk_ExportacaoIGEFESEPALog without loading it first. A
    ''' fresh record is filled from all 22 arguments and flagged as not new, so Save updates the row
    ''' instead of inserting one. Every column is assigned, so callers must pass the current values
    ''' for the columns they do not mean to change.
    ''' </summary>
    Public Shared Sub Update(varPk_ExportacaoIGEFESEPALog As Integer,varFk_ExportacaoIGEFE As Integer,varVersaoSoftware As String,varIBANEscola As String,varSWIFTEscola As String,varDescricaoBancoEscola As String,varDataRD As DateTime,varRelatorioErros As Byte(),varFicheiro As Byte(),varNomeFicheiro As String,varEnderecoIP As String,varUtilizador As String,varEnviouFicheiro As Boolean,varEnvioComSucesso As Boolean,varRelatorioEnvioFicheiro As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varFFEnviada As String)
		Dim item As New ExportacaoIGEFESEPALog()
		
        ' The key identifies which row the update targets. A key that matches no row still goes
        ' through Save as an update.
        item.Pk_ExportacaoIGEFESEPALog = varPk_ExportacaoIGEFESEPALog
        
        item.Fk_ExportacaoIGEFE = varFk_ExportacaoIGEFE
        
        item.VersaoSoftware = varVersaoSoftware
        
        item.IBANEscola = varIBANEscola
        
        item.SWIFTEscola = varSWIFTEscola
        
        item.DescricaoBancoEscola = varDescricaoBancoEscola
        
        item.DataRD = varDataRD
        
        item.RelatorioErros = varRelatorioErros
        
        item.Ficheiro = varFicheiro
        
        item.NomeFicheiro = varNomeFicheiro
        
        item.EnderecoIP = varEnderecoIP
        
        item.Utilizador = varUtilizador
        
        item.EnviouFicheiro = varEnviouFicheiro
        
        item.EnvioComSucesso = varEnvioComSucesso
        
        item.RelatorioEnvioFicheiro = varRelatorioEnvioFicheiro
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.DeletedOn = varDeletedOn
        
        item.DeletedBy = varDeletedBy
        
        item.FFEnviada = varFFEnviada
        
        ' Without this line the record keeps the new flag that its constructor set, and Save would
        ' treat it as an insert.
        item.IsNew = False
        
	    ' Picks the user name the same way as Insert: from the web request when there is one,
	    ' otherwise from the thread principal.
	    If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

	
	''' <summary>
	''' Positional lookup. Index 0 is right only because PK_ExportacaoIGEFESEPALog is the first Add
	''' in GetTableSchema. Reading Schema builds the table if needed.
	''' </summary>
	Public Shared ReadOnly Property Pk_ExportacaoIGEFESEPALogColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_ExportacaoIGEFEColumn() As TableSchema.TableColumn
		Get
			' Index 1 follows from FK_ExportacaoIGEFE being the second Add.
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property VersaoSoftwareColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property IBANEscolaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property SWIFTEscolaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	
	Public Shared ReadOnly Property DescricaoBancoEscolaColumn() As TableSchema.TableColumn
		Get
			' Index 5 is DescricaoBancoEscola, the sixth column added.
			Return Schema.Columns(5)
		End Get
	End Property
	
	Public Shared ReadOnly Property DataRDColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	
	Public Shared ReadOnly Property RelatorioErrosColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(7)
		End Get
	End Property
	
	Public Shared ReadOnly Property FicheiroColumn() As TableSchema.TableColumn
		Get
			' Index 8 is Ficheiro, the ninth column added.
			Return Schema.Columns(8)
		End Get
	End Property
	
	Public Shared ReadOnly Property NomeFicheiroColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	
	Public Shared ReadOnly Property EnderecoIPColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(10)
		End Get
	End Property
	
	Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(11)
		End Get
	End Property
	
	Public Shared ReadOnly Property EnviouFicheiroColumn() As TableSchema.TableColumn
		Get
			' Index 12 is EnviouFicheiro. If a column is inserted earlier in GetTableSchema, this
			' index and every later one would return the wrong column.
			Return Schema.Columns(12)
		End Get
	End Property
	
	Public Shared ReadOnly Property EnvioComSucessoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(13)
		End Get
	End Property
	
	Public Shared ReadOnly Property RelatorioEnvioFicheiroColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(14)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			' Index 15 is CreatedOn, the first of the six audit columns, which occupy 15 through
			' 20.
			Return Schema.Columns(15)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(16)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(17)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(18)
		End Get
	End Property
	
	Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(19)
		End Get
	End Property
	
	Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(20)
		End Get
	End Property
	
	Public Shared ReadOnly Property FFEnviadaColumn() As TableSchema.TableColumn
		Get
			' Index 21 is FFEnviada, the last of the 22 columns, which is also the highest valid
			' index.
			Return Schema.Columns(21)
		End Get
	End Property
	
	''' <summary>
	''' Holds the exact database column names that every typed property and HasValue property passes
	''' to GetColumnValue and SetColumnValue. Each string must equal a ColumnName declared in
	''' GetTableSchema.
	''' </summary>
	Public Structure Columns
		Public x As Integer
        ''' <summary>
        ''' The string keeps the upper-case PK_ prefix used by the table, while the property is
        ''' spelled Pk_. The string, not the property name, must match the schema.
        ''' </summary>
        Public Shared Pk_ExportacaoIGEFESEPALog As String = "PK_ExportacaoIGEFESEPALog"
        ''' <summary>
        ''' Same casing rule as above: FK_ in the column name, Fk_ in the member name.
        ''' </summary>
        Public Shared Fk_ExportacaoIGEFE As String = "FK_ExportacaoIGEFE"
        Public Shared VersaoSoftware As String = "VersaoSoftware"
        Public Shared IBANEscola As String = "IBANEscola"
        Public Shared SWIFTEscola As String = "SWIFTEscola"
        Public Shared DescricaoBancoEscola As String = "DescricaoBancoEscola"
        Public Shared DataRD As String = "DataRD"
        Public Shared RelatorioErros As String = "RelatorioErros"
        Public Shared Ficheiro As String = "Ficheiro"
        Public Shared NomeFicheiro As String = "NomeFicheiro"
        Public Shared EnderecoIP As String = "EnderecoIP"
        Public Shared Utilizador As String = "Utilizador"
        Public Shared EnviouFicheiro As String = "EnviouFicheiro"
        Public Shared EnvioComSucesso As String = "EnvioComSucesso"
        Public Shared RelatorioEnvioFicheiro As String = "RelatorioEnvioFicheiro"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        ''' <summary>
        ''' Last entry, matching the twenty-second column added in GetTableSchema and index 21 in
        ''' FFEnviadaColumn.
        ''' </summary>
        Public Shared FFEnviada As String = "FFEnviada"
	End Structure
	
End Class
End Namespace
