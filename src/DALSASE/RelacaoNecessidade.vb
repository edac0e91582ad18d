' Maps each row of the dbo.R_RelacaoNecessidades table, reached through the
' SubSonicProviderGallerex data provider, to an object that SubSonic's ActiveRecord base class can
' load, change and save. The first constructor call or Schema access builds the 25-column table
' definition once, stores it in BaseSchema and registers it with the provider. Every later query,
' property read and positional column lookup depends on that definition. Typed properties read and
' write values by the column-name strings held in the Columns structure, and each nullable
' non-text column pairs a defaulting getter with a HasValue flag. The shared Insert and Update
' methods fill every column from their arguments and save under the current web or thread
' identity.
Option Explicit On
Option Strict On

Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web

Namespace LorroTix.DALSASE
	''' <summary>
	''' This is an ActiveRecord class which wraps the R_RelacaoNecessidades table.
	''' </summary>
	<Serializable()> _
	Public Class RelacaoNecessidade
        Inherits ActiveRecord(Of RelacaoNecessidade)
        
#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds a blank record for insertion. The schema is ensured first so that it exists
		''' before the base SetDefaults runs. MarkNew then flags the object so that Save takes the
		''' insert path.
		''' </summary>
		Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
        
        ''' <summary>
        ''' Alternative blank-record constructor. When useDatabaseDefaults is True, ForceDefaults is
        ''' called instead of SetDefaults. When it is False, neither is called, so columns keep
        ''' whatever the base class leaves. Either way the record is marked new.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
		        ForceDefaults()
            End If
			MarkNew()
        End Sub

		''' <summary>
		''' Single wrapper around the base SetDefaults, shared by the default, key and column-value
		''' constructors, so a change to default handling can be made in one place.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads an existing row whose PK_RelacaoNecessidade equals keyID. Defaults are applied
		''' before LoadByKey, so any values the load brings in replace them. MarkNew is not called
		''' here, unlike the two blank-record constructors.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads a row by matching one column against columnValue. columnName is the database name,
		''' for example Columns.Codigo, which holds "Codigo". It keeps the same schema-then-defaults
		''' order as the key constructor.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor calls this first. It only delegates to GetTableSchema, whose
		''' initialization guard keeps repeated calls from rebuilding the definition.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
#End Region

#Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' Exposes the table definition to callers that never construct an instance, such as
	    ''' CreateQuery and the positional *Column properties. If BaseSchema is still Nothing, the
	    ''' first access triggers the build.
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
		''' Builds the column list in a fixed order and publishes it, guarded by the base class's
		''' IsSchemaInitialized flag. The Columns.Add order matters: the shared *Column properties
		''' fetch columns by position. Inserting a column just before Codigo would make
		''' CodigoColumn, which reads index 5, return the new column instead.
		''' </summary>
		Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As New TableSchema.Table("R_RelacaoNecessidades", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                schemaTable.Columns = new TableSchema.TableColumnCollection()
                
                schemaTable.SchemaName = "dbo"
                'column properties
                Dim colvarPkRelacaoNecessidade As New TableSchema.TableColumn(schemaTable)
                ' Primary key, generated by the database (AutoIncrement) and not nullable. For
                ' that reason Insert never assigns it, while Update must supply it to identify the
                ' row.
                colvarPkRelacaoNecessidade.ColumnName = "PK_RelacaoNecessidade"
                colvarPkRelacaoNecessidade.DataType = DbType.Int32
                colvarPkRelacaoNecessidade.MaxLength = 0
                colvarPkRelacaoNecessidade.AutoIncrement = true
                colvarPkRelacaoNecessidade.IsNullable = False
                colvarPkRelacaoNecessidade.IsPrimaryKey = true
                colvarPkRelacaoNecessidade.IsForeignKey = false
                colvarPkRelacaoNecessidade.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarPkRelacaoNecessidade)
                
                ' The integer link columns (FK_Requisitante, FK_Sector, FK_Escola, and later
                ' FK_ClEconomica and FK_Folio) are all nullable. MaxLength 0 is used for every
                ' non-text column in this table, since the length applies only to strings.
                Dim colvarFkRequisitante As New TableSchema.TableColumn(schemaTable)
                colvarFkRequisitante.ColumnName = "FK_Requisitante"
                colvarFkRequisitante.DataType = DbType.Int32
                colvarFkRequisitante.MaxLength = 0
                colvarFkRequisitante.AutoIncrement = false
                colvarFkRequisitante.IsNullable = True
                colvarFkRequisitante.IsPrimaryKey = false
                colvarFkRequisitante.IsForeignKey = false
                colvarFkRequisitante.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarFkRequisitante)
                
                Dim colvarFkSector As New TableSchema.TableColumn(schemaTable)
                colvarFkSector.ColumnName = "FK_Sector"
                colvarFkSector.DataType = DbType.Int32
                colvarFkSector.MaxLength = 0
                colvarFkSector.AutoIncrement = false
                colvarFkSector.IsNullable = True
                colvarFkSector.IsPrimaryKey = false
                colvarFkSector.IsForeignKey = false
                colvarFkSector.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarFkSector)
                
                Dim colvarFkEscola As New TableSchema.TableColumn(schemaTable)
                colvarFkEscola.ColumnName = "FK_Escola"
                colvarFkEscola.DataType = DbType.Int32
                colvarFkEscola.MaxLength = 0
                colvarFkEscola.AutoIncrement = false
                colvarFkEscola.IsNullable = True
                colvarFkEscola.IsPrimaryKey = false
                colvarFkEscola.IsForeignKey = false
                colvarFkEscola.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarFkEscola)
                
                Dim colvarNumero As New TableSchema.TableColumn(schemaTable)
                colvarNumero.ColumnName = "Numero"
                colvarNumero.DataType = DbType.Int32
                colvarNumero.MaxLength = 0
                colvarNumero.AutoIncrement = false
                colvarNumero.IsNullable = True
                colvarNumero.IsPrimaryKey = false
                colvarNumero.IsForeignKey = false
                colvarNumero.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarNumero)
                
                ' Text columns are AnsiString (non-Unicode) with explicit limits: 50 for Codigo,
                ' CreatedBy and ModifiedBy; 2000 for the four Observacoes columns; 10 for
                ' Atividade and FF; and 255 for ClEconomica.
                Dim colvarCodigo As New TableSchema.TableColumn(schemaTable)
                colvarCodigo.ColumnName = "Codigo"
                colvarCodigo.DataType = DbType.AnsiString
                colvarCodigo.MaxLength = 50
                colvarCodigo.AutoIncrement = false
                colvarCodigo.IsNullable = True
                colvarCodigo.IsPrimaryKey = false
                colvarCodigo.IsForeignKey = false
                colvarCodigo.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarCodigo)
                
                ' First of four nullable DateTime columns at positions 6 to 9. Their properties
                ' substitute 1 January 1900 whenever the stored value is null.
                Dim colvarDataRelacao As New TableSchema.TableColumn(schemaTable)
                colvarDataRelacao.ColumnName = "DataRelacao"
                colvarDataRelacao.DataType = DbType.DateTime
                colvarDataRelacao.MaxLength = 0
                colvarDataRelacao.AutoIncrement = false
                colvarDataRelacao.IsNullable = True
                colvarDataRelacao.IsPrimaryKey = false
                colvarDataRelacao.IsForeignKey = false
                colvarDataRelacao.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarDataRelacao)
                
                Dim colvarDataEconomato As New TableSchema.TableColumn(schemaTable)
                colvarDataEconomato.ColumnName = "DataEconomato"
                colvarDataEconomato.DataType = DbType.DateTime
                colvarDataEconomato.MaxLength = 0
                colvarDataEconomato.AutoIncrement = false
                colvarDataEconomato.IsNullable = True
                colvarDataEconomato.IsPrimaryKey = false
                colvarDataEconomato.IsForeignKey = false
                colvarDataEconomato.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarDataEconomato)
                
                Dim colvarDataCabimentacao As New TableSchema.TableColumn(schemaTable)
                colvarDataCabimentacao.ColumnName = "DataCabimentacao"
                colvarDataCabimentacao.DataType = DbType.DateTime
                colvarDataCabimentacao.MaxLength = 0
                colvarDataCabimentacao.AutoIncrement = false
                colvarDataCabimentacao.IsNullable = True
                colvarDataCabimentacao.IsPrimaryKey = false
                colvarDataCabimentacao.IsForeignKey = false
                colvarDataCabimentacao.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarDataCabimentacao)
                
                Dim colvarDataAutorizacao As New TableSchema.TableColumn(schemaTable)
                colvarDataAutorizacao.ColumnName = "DataAutorizacao"
                colvarDataAutorizacao.DataType = DbType.DateTime
                colvarDataAutorizacao.MaxLength = 0
                colvarDataAutorizacao.AutoIncrement = false
                colvarDataAutorizacao.IsNullable = True
                colvarDataAutorizacao.IsPrimaryKey = false
                colvarDataAutorizacao.IsForeignKey = false
                colvarDataAutorizacao.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarDataAutorizacao)
                
                ' The four Observacoes columns occupy positions 10 to 13 and share the same
                ' 2000-character limit.
                Dim colvarObservacoesRelacao As New TableSchema.TableColumn(schemaTable)
                colvarObservacoesRelacao.ColumnName = "ObservacoesRelacao"
                colvarObservacoesRelacao.DataType = DbType.AnsiString
                colvarObservacoesRelacao.MaxLength = 2000
                colvarObservacoesRelacao.AutoIncrement = false
                colvarObservacoesRelacao.IsNullable = True
                colvarObservacoesRelacao.IsPrimaryKey = false
                colvarObservacoesRelacao.IsForeignKey = false
                colvarObservacoesRelacao.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarObservacoesRelacao)
                
                Dim colvarObservacoesEconomato As New TableSchema.TableColumn(schemaTable)
                colvarObservacoesEconomato.ColumnName = "ObservacoesEconomato"
                colvarObservacoesEconomato.DataType = DbType.AnsiString
                colvarObservacoesEconomato.MaxLength = 2000
                colvarObservacoesEconomato.AutoIncrement = false
                colvarObservacoesEconomato.IsNullable = True
                colvarObservacoesEconomato.IsPrimaryKey = false
                colvarObservacoesEconomato.IsForeignKey = false
                colvarObservacoesEconomato.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarObservacoesEconomato)
                
                Dim colvarObservacoesCabimentacao As New TableSchema.TableColumn(schemaTable)
                colvarObservacoesCabimentacao.ColumnName = "ObservacoesCabimentacao"
                colvarObservacoesCabimentacao.DataType = DbType.AnsiString
                colvarObservacoesCabimentacao.MaxLength = 2000
                colvarObservacoesCabimentacao.AutoIncrement = false
                colvarObservacoesCabimentacao.IsNullable = True
                colvarObservacoesCabimentacao.IsPrimaryKey = false
                colvarObservacoesCabimentacao.IsForeignKey = false
                colvarObservacoesCabimentacao.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarObservacoesCabimentacao)
                
                Dim colvarObservacoesAutorizacao As New TableSchema.TableColumn(schemaTable)
                colvarObservacoesAutorizacao.ColumnName = "ObservacoesAutorizacao"
                colvarObservacoesAutorizacao.DataType = DbType.AnsiString
                colvarObservacoesAutorizacao.MaxLength = 2000
                colvarObservacoesAutorizacao.AutoIncrement = false
                colvarObservacoesAutorizacao.IsNullable = True
                colvarObservacoesAutorizacao.IsPrimaryKey = false
                colvarObservacoesAutorizacao.IsForeignKey = false
                colvarObservacoesAutorizacao.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarObservacoesAutorizacao)
                
                ' AnoEconomico is a nullable integer at position 14. Like the link columns, it
                ' reads back as 0 when null.
                Dim colvarAnoEconomico As New TableSchema.TableColumn(schemaTable)
                colvarAnoEconomico.ColumnName = "AnoEconomico"
                colvarAnoEconomico.DataType = DbType.Int32
                colvarAnoEconomico.MaxLength = 0
                colvarAnoEconomico.AutoIncrement = false
                colvarAnoEconomico.IsNullable = True
                colvarAnoEconomico.IsPrimaryKey = false
                colvarAnoEconomico.IsForeignKey = false
                colvarAnoEconomico.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarAnoEconomico)
                
                ' The audit columns occupy positions 15 to 18 and are ordinary nullable columns in
                ' this definition.
                Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = false
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = false
                colvarCreatedOn.IsForeignKey = false
                colvarCreatedOn.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarCreatedOn)
                
                Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = false
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = false
                colvarCreatedBy.IsForeignKey = false
                colvarCreatedBy.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarCreatedBy)
                
                Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = false
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = false
                colvarModifiedOn.IsForeignKey = false
                colvarModifiedOn.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarModifiedOn)
                
                Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = false
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = false
                colvarModifiedBy.IsForeignKey = false
                colvarModifiedBy.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarModifiedBy)
                
                Dim colvarAtividade As New TableSchema.TableColumn(schemaTable)
                colvarAtividade.ColumnName = "Atividade"
                colvarAtividade.DataType = DbType.AnsiString
                colvarAtividade.MaxLength = 10
                colvarAtividade.AutoIncrement = false
                colvarAtividade.IsNullable = True
                colvarAtividade.IsPrimaryKey = false
                colvarAtividade.IsForeignKey = false
                colvarAtividade.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarAtividade)
                
                Dim colvarFf As New TableSchema.TableColumn(schemaTable)
                colvarFf.ColumnName = "FF"
                colvarFf.DataType = DbType.AnsiString
                colvarFf.MaxLength = 10
                colvarFf.AutoIncrement = false
                colvarFf.IsNullable = True
                colvarFf.IsPrimaryKey = false
                colvarFf.IsForeignKey = false
                colvarFf.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarFf)
                
                Dim colvarClEconomica As New TableSchema.TableColumn(schemaTable)
                colvarClEconomica.ColumnName = "ClEconomica"
                colvarClEconomica.DataType = DbType.AnsiString
                colvarClEconomica.MaxLength = 255
                colvarClEconomica.AutoIncrement = false
                colvarClEconomica.IsNullable = True
                colvarClEconomica.IsPrimaryKey = false
                colvarClEconomica.IsForeignKey = false
                colvarClEconomica.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarClEconomica)
                
                Dim colvarFkClEconomica As New TableSchema.TableColumn(schemaTable)
                colvarFkClEconomica.ColumnName = "FK_ClEconomica"
                colvarFkClEconomica.DataType = DbType.Int32
                colvarFkClEconomica.MaxLength = 0
                colvarFkClEconomica.AutoIncrement = false
                colvarFkClEconomica.IsNullable = True
                colvarFkClEconomica.IsPrimaryKey = false
                colvarFkClEconomica.IsForeignKey = false
                colvarFkClEconomica.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarFkClEconomica)
                
                ' Encerrada is the only Boolean column. A null reads back as False through its
                ' property.
                Dim colvarEncerrada As New TableSchema.TableColumn(schemaTable)
                colvarEncerrada.ColumnName = "Encerrada"
                colvarEncerrada.DataType = DbType.Boolean
                colvarEncerrada.MaxLength = 0
                colvarEncerrada.AutoIncrement = false
                colvarEncerrada.IsNullable = True
                colvarEncerrada.IsPrimaryKey = false
                colvarEncerrada.IsForeignKey = false
                colvarEncerrada.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarEncerrada)
                
                Dim colvarFkFolio As New TableSchema.TableColumn(schemaTable)
                colvarFkFolio.ColumnName = "FK_Folio"
                colvarFkFolio.DataType = DbType.Int32
                colvarFkFolio.MaxLength = 0
                colvarFkFolio.AutoIncrement = false
                colvarFkFolio.IsNullable = True
                colvarFkFolio.IsPrimaryKey = false
                colvarFkFolio.IsForeignKey = false
                colvarFkFolio.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarFkFolio)
                
                ' BaseSchema is assigned before the provider registration. Once it is set, the
                ' Schema property's Nothing check no longer calls back into the build.
                BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("R_RelacaoNecessidades",schemaTable)
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a new SubSonic Query bound to this table. Reading Schema first ensures the
        ''' column list exists even if no record was ever constructed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region	

#Region "Props"
		
		''' <summary>
		''' The primary key is read directly as Integer because the column is not nullable. The XML
		''' attribute name starts with Pk_ while the database column starts with PK_, so the two
		''' naming schemes differ in case.
		''' </summary>
		<XmlAttribute("Pk_RelacaoNecessidade")> _
        Public Property Pk_RelacaoNecessidade As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_RelacaoNecessidade)
			End Get
			Set
				SetColumnValue(Columns.Pk_RelacaoNecessidade, value)
			End Set
		End Property
		
		  
		''' <summary>
		''' Exposes a nullable integer as a plain Integer. A database null reads back as 0, so
		''' callers cannot tell null from a stored 0 without Fk_RequisitanteHasValue. Any assignment
		''' through the setter stores a non-null value.
		''' </summary>
		<XmlAttribute("Fk_Requisitante")> _
		Public Property Fk_Requisitante As Integer
			Get
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Requisitante)
                Return If(result, 0)
			End Get
			Set
				SetColumnValue(Columns.Fk_Requisitante, value)
			End Set
		End Property
		
        ''' <summary>
        ''' Null flag for FK_Requisitante, excluded from XML. Setting False writes null. Setting
        ''' True writes 0 only when the column is currently null and leaves an existing value alone.
        ''' Example: with 7 stored, setting True keeps 7; setting False and then True leaves 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_RequisitanteHasValue As Boolean
			Get
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Requisitante)
                Return result.HasValue
			End Get
			Set
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Requisitante)

                If Not value Then
                    SetColumnValue(Columns.Fk_Requisitante, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.Fk_Requisitante, 0)
                End If
			End Set
		End Property
		  
		''' <summary>
		''' Same null-to-0 mapping as Fk_Requisitante, applied to FK_Sector.
		''' </summary>
		<XmlAttribute("Fk_Sector")> _
		Public Property Fk_Sector As Integer
			Get
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Sector)
                Return If(result, 0)
			End Get
			Set
				SetColumnValue(Columns.Fk_Sector, value)
			End Set
		End Property
		
        ''' <summary>
        ''' Only Fk_Sector is written to XML and this flag is ignored. So a record that is
        ''' serialized and then deserialized turns a null FK_Sector into a stored 0, because the
        ''' setter receives the getter's 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_SectorHasValue As Boolean
			Get
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Sector)
                Return result.HasValue
			End Get
			Set
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Sector)

                If Not value Then
                    SetColumnValue(Columns.Fk_Sector, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.Fk_Sector, 0)
                End If
			End Set
		End Property
		  
		''' <summary>
		''' Reads FK_Escola, mapping null to 0. The setter always stores the given Integer, so
		''' assigning 0 here records 0, not null.
		''' </summary>
		<XmlAttribute("Fk_Escola")> _
		Public Property Fk_Escola As Integer
			Get
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
                Return If(result, 0)
			End Get
			Set
				SetColumnValue(Columns.Fk_Escola, value)
			End Set
		End Property
		
        ''' <summary>
        ''' Setting True on a null FK_Escola stores 0. HasValue then reports True while Fk_Escola
        ''' still reads 0, the same reading a null column gives.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue As Boolean
			Get
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
                Return result.HasValue
			End Get
			Set
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)

                If Not value Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
			End Set
		End Property
		  
		''' <summary>
		''' Numero follows the same pattern: null reads as 0, and writing any Integer makes the
		''' column non-null.
		''' </summary>
		<XmlAttribute("Numero")> _
		Public Property Numero As Integer
			Get
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Numero)
                Return If(result, 0)
			End Get
			Set
				SetColumnValue(Columns.Numero, value)
			End Set
		End Property
		
        ''' <summary>
        ''' The And in the setter is Visual Basic's non-short-circuit operator. Both operands are
        ''' plain Booleans, so evaluating both has no side effect and the result matches AndAlso.
        ''' </summary>
        <XmlIgnore()> _
        Public Property NumeroHasValue As Boolean
			Get
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Numero)
                Return result.HasValue
			End Get
			Set
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Numero)

                If Not value Then
                    SetColumnValue(Columns.Numero, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.Numero, 0)
                End If
			End Set
		End Property
		  
		''' <summary>
		''' String columns have no HasValue partner: a null column comes back as Nothing. No length
		''' check happens here; the 50-character limit is only declared in the schema.
		''' </summary>
		<XmlAttribute("Codigo")> _
		Public Property Codigo As String
			Get
				Return GetColumnValue(Of String)(Columns.Codigo)
			End Get
			Set
				SetColumnValue(Columns.Codigo, value)
			End Set
		End Property
		
		  
		''' <summary>
		''' A null DataRelacao reads back as 1 January 1900, so a never-set date appears as
		''' 01/01/1900 rather than empty. Check DataRelacaoHasValue to tell the two apart.
		''' </summary>
		<XmlAttribute("DataRelacao")> _
		Public Property DataRelacao As DateTime
			Get
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRelacao)
                Return If(result, New DateTime(1900, 1, 1))
			End Get
			Set
				SetColumnValue(Columns.DataRelacao, value)
			End Set
		End Property
		
        ''' <summary>
        ''' Setting True on a null date stores 1 January 1900, turning the placeholder into a real
        ''' stored value that HasValue then reports as present.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataRelacaoHasValue As Boolean
			Get
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRelacao)
                Return result.HasValue
			End Get
			Set
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRelacao)

                If Not value Then
                    SetColumnValue(Columns.DataRelacao, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.DataRelacao, New DateTime(1900, 1, 1))
                End If
			End Set
		End Property
		  
		''' <summary>
		''' Same null-to-1900 mapping, applied to DataEconomato.
		''' </summary>
		<XmlAttribute("DataEconomato")> _
		Public Property DataEconomato As DateTime
			Get
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEconomato)
                Return If(result, New DateTime(1900, 1, 1))
			End Get
			Set
				SetColumnValue(Columns.DataEconomato, value)
			End Set
		End Property
		
        ''' <summary>
        ''' Clearing this flag is the only way on an instance to store null in DataEconomato, since
        ''' the typed setter always writes a DateTime.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataEconomatoHasValue As Boolean
			Get
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEconomato)
                Return result.HasValue
			End Get
			Set
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEconomato)

                If Not value Then
                    SetColumnValue(Columns.DataEconomato, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.DataEconomato, New DateTime(1900, 1, 1))
                End If
			End Set
		End Property
		  
		''' <summary>
		''' Same null-to-1900 mapping, applied to DataCabimentacao.
		''' </summary>
		<XmlAttribute("DataCabimentacao")> _
		Public Property DataCabimentacao As DateTime
			Get
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataCabimentacao)
                Return If(result, New DateTime(1900, 1, 1))
			End Get
			Set
				SetColumnValue(Columns.DataCabimentacao, value)
			End Set
		End Property
		
        ''' <summary>
        ''' Null flag for DataCabimentacao; excluded from XML, so serialization carries only the
        ''' 1900 placeholder for a null date.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataCabimentacaoHasValue As Boolean
			Get
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataCabimentacao)
                Return result.HasValue
			End Get
			Set
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataCabimentacao)

                If Not value Then
                    SetColumnValue(Columns.DataCabimentacao, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.DataCabimentacao, New DateTime(1900, 1, 1))
                End If
			End Set
		End Property
		  
		''' <summary>
		''' Same null-to-1900 mapping, applied to DataAutorizacao.
		''' </summary>
		<XmlAttribute("DataAutorizacao")> _
		Public Property DataAutorizacao As DateTime
			Get
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataAutorizacao)
                Return If(result, New DateTime(1900, 1, 1))
			End Get
			Set
				SetColumnValue(Columns.DataAutorizacao, value)
			End Set
		End Property
		
        ''' <summary>
        ''' Null flag for DataAutorizacao. Setting True while a date is already stored leaves that
        ''' date unchanged.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataAutorizacaoHasValue As Boolean
			Get
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataAutorizacao)
                Return result.HasValue
			End Get
			Set
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataAutorizacao)

                If Not value Then
                    SetColumnValue(Columns.DataAutorizacao, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.DataAutorizacao, New DateTime(1900, 1, 1))
                End If
			End Set
		End Property
		  
		''' <summary>
		''' The four Observacoes properties pass strings straight through. A null column reads as
		''' Nothing, and assigning Nothing writes a null.
		''' </summary>
		<XmlAttribute("ObservacoesRelacao")> _
		Public Property ObservacoesRelacao As String
			Get
				Return GetColumnValue(Of String)(Columns.ObservacoesRelacao)
			End Get
			Set
				SetColumnValue(Columns.ObservacoesRelacao, value)
			End Set
		End Property
		
		  
		<XmlAttribute("ObservacoesEconomato")> _
		Public Property ObservacoesEconomato As String
			Get
				Return GetColumnValue(Of String)(Columns.ObservacoesEconomato)
			End Get
			Set
				SetColumnValue(Columns.ObservacoesEconomato, value)
			End Set
		End Property
		
		  
		<XmlAttribute("ObservacoesCabimentacao")> _
		Public Property ObservacoesCabimentacao As String
			Get
				Return GetColumnValue(Of String)(Columns.ObservacoesCabimentacao)
			End Get
			Set
				SetColumnValue(Columns.ObservacoesCabimentacao, value)
			End Set
		End Property
		
		  
		<XmlAttribute("ObservacoesAutorizacao")> _
		Public Property ObservacoesAutorizacao As String
			Get
				Return GetColumnValue(Of String)(Columns.ObservacoesAutorizacao)
			End Get
			Set
				SetColumnValue(Columns.ObservacoesAutorizacao, value)
			End Set
		End Property
		
		  
		''' <summary>
		''' AnoEconomico reads 0 for null. A stored 0 and a missing year look the same unless
		''' AnoEconomicoHasValue is checked.
		''' </summary>
		<XmlAttribute("AnoEconomico")> _
		Public Property AnoEconomico As Integer
			Get
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEconomico)
                Return If(result, 0)
			End Get
			Set
				SetColumnValue(Columns.AnoEconomico, value)
			End Set
		End Property
		
        ''' <summary>
        ''' Setting True on a null AnoEconomico stores 0, not any particular year.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoEconomicoHasValue As Boolean
			Get
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEconomico)
                Return result.HasValue
			End Get
			Set
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEconomico)

                If Not value Then
                    SetColumnValue(Columns.AnoEconomico, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.AnoEconomico, 0)
                End If
			End Set
		End Property
		  
		''' <summary>
		''' CreatedOn reads 1 January 1900 when null, like the stage dates.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                Return If(result, New DateTime(1900, 1, 1))
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
        ''' <summary>
        ''' Null flag for CreatedOn, following the same False-clears and True-fills-only-if-null
        ''' rule.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
			Get
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                Return result.HasValue
			End Get
			Set
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
			End Set
		End Property
		  
		''' <summary>
		''' CreatedBy is a plain string pass-through; its schema limit is 50 characters.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		  
		''' <summary>
		''' ModifiedOn reads 1 January 1900 when null.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                Return If(result, New DateTime(1900, 1, 1))
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
        ''' <summary>
        ''' Null flag for ModifiedOn, excluded from XML like every HasValue property.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
			Get
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                Return result.HasValue
			End Get
			Set
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
			End Set
		End Property
		  
		''' <summary>
		''' ModifiedBy is a plain string pass-through; its schema limit is 50 characters.
		''' </summary>
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		  
		''' <summary>
		''' Atividade is a plain string pass-through; its schema limit is 10 characters.
		''' </summary>
		<XmlAttribute("Atividade")> _
		Public Property Atividade As String
			Get
				Return GetColumnValue(Of String)(Columns.Atividade)
			End Get
			Set
				SetColumnValue(Columns.Atividade, value)
			End Set
		End Property
		
		  
		''' <summary>
		''' The property and XML attribute are named Ff, but the column it reads and writes is FF,
		''' through Columns.Ff.
		''' </summary>
		<XmlAttribute("Ff")> _
		Public Property Ff As String
			Get
				Return GetColumnValue(Of String)(Columns.Ff)
			End Get
			Set
				SetColumnValue(Columns.Ff, value)
			End Set
		End Property
		
		  
		''' <summary>
		''' ClEconomica is a plain string pass-through; its schema limit is 255 characters.
		''' </summary>
		<XmlAttribute("ClEconomica")> _
		Public Property ClEconomica As String
			Get
				Return GetColumnValue(Of String)(Columns.ClEconomica)
			End Get
			Set
				SetColumnValue(Columns.ClEconomica, value)
			End Set
		End Property
		
		  
		''' <summary>
		''' FK_ClEconomica is stored separately from the ClEconomica text, and the two are written
		''' independently. A null reads as 0.
		''' </summary>
		<XmlAttribute("Fk_ClEconomica")> _
		Public Property Fk_ClEconomica As Integer
			Get
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ClEconomica)
                Return If(result, 0)
			End Get
			Set
				SetColumnValue(Columns.Fk_ClEconomica, value)
			End Set
		End Property
		
        ''' <summary>
        ''' Null flag for FK_ClEconomica, following the same rule as the other integer flags.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ClEconomicaHasValue As Boolean
			Get
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ClEconomica)
                Return result.HasValue
			End Get
			Set
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ClEconomica)

                If Not value Then
                    SetColumnValue(Columns.Fk_ClEconomica, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.Fk_ClEconomica, 0)
                End If
			End Set
		End Property
		  
		''' <summary>
		''' A null Encerrada reads as False, so an unset value and an explicit False look identical
		''' here.
		''' </summary>
		<XmlAttribute("Encerrada")> _
		Public Property Encerrada As Boolean
			Get
                Dim result = GetColumnValue(Of Nullable(Of Boolean))(Columns.Encerrada)
                Return If(result, False)
			End Get
			Set
				SetColumnValue(Columns.Encerrada, value)
			End Set
		End Property
		
        ''' <summary>
        ''' Setting True on a null Encerrada stores False. That makes the column non-null without
        ''' marking the record as Encerrada.
        ''' </summary>
        <XmlIgnore()> _
        Public Property EncerradaHasValue As Boolean
			Get
                Dim result = GetColumnValue(Of Nullable(Of Boolean))(Columns.Encerrada)
                Return result.HasValue
			End Get
			Set
				dim result = GetColumnValue(Of Nullable(Of Boolean))(Columns.Encerrada)

                If Not value Then
                    SetColumnValue(Columns.Encerrada, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.Encerrada, false)
                End If
			End Set
		End Property
		  
		''' <summary>
		''' FK_Folio reads 0 when null, like the other link columns.
		''' </summary>
		<XmlAttribute("Fk_Folio")> _
		Public Property Fk_Folio As Integer
			Get
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Folio)
                Return If(result, 0)
			End Get
			Set
				SetColumnValue(Columns.Fk_Folio, value)
			End Set
		End Property
		
        ''' <summary>
        ''' Null flag for FK_Folio, the last of the nullable-column pairs.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_FolioHasValue As Boolean
			Get
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Folio)
                Return result.HasValue
			End Get
			Set
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Folio)

                If Not value Then
                    SetColumnValue(Columns.Fk_Folio, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.Fk_Folio, 0)
                End If
			End Set
		End Property
		
#End Region

    ''' <summary>
    ''' Creates and saves a new row from 24 arguments; the primary key is omitted because the
    ''' database generates it. Every nullable non-text column receives a non-null value through its
    ''' typed setter. So passing 0 or 1 January 1900 stores those values, and storing NULL requires
    ''' an instance with its HasValue flags cleared.
    ''' </summary>
    Public Shared Sub Insert(varFk_Requisitante As Integer, varFk_Sector As Integer, varFk_Escola As Integer, varNumero As Integer, varCodigo As String, varDataRelacao As DateTime, varDataEconomato As DateTime, varDataCabimentacao As DateTime, varDataAutorizacao As DateTime, varObservacoesRelacao As String, varObservacoesEconomato As String, varObservacoesCabimentacao As String, varObservacoesAutorizacao As String, varAnoEconomico As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varAtividade As String, varFf As String, varClEconomica As String, varFk_ClEconomica As Integer, varEncerrada As Boolean, varFk_Folio As Integer)
        Dim item As New RelacaoNecessidade()
        item.Fk_Requisitante = varFk_Requisitante
        item.Fk_Sector = varFk_Sector
        item.Fk_Escola = varFk_Escola
        item.Numero = varNumero
        item.Codigo = varCodigo
        item.DataRelacao = varDataRelacao
        item.DataEconomato = varDataEconomato
        item.DataCabimentacao = varDataCabimentacao
        item.DataAutorizacao = varDataAutorizacao
        item.ObservacoesRelacao = varObservacoesRelacao
        item.ObservacoesEconomato = varObservacoesEconomato
        item.ObservacoesCabimentacao = varObservacoesCabimentacao
        item.ObservacoesAutorizacao = varObservacoesAutorizacao
        item.AnoEconomico = varAnoEconomico
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.Atividade = varAtividade
        item.Ff = varFf
        item.ClEconomica = varClEconomica
        item.Fk_ClEconomica = varFk_ClEconomica
        item.Encerrada = varEncerrada
        item.Fk_Folio = varFk_Folio
	    
        ' Save receives the user name from the current web request when there is one, otherwise
        ' from the current thread's principal, so the same method runs inside and outside ASP.NET.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
	
    ''' <summary>
    ''' Overwrites an existing row without reading it first. A fresh object is filled with all 25
    ''' values, so every column, including the audit columns, is replaced by the arguments. To keep
    ''' a value, the caller must pass its current value.
    ''' </summary>
    Public Shared Sub Update(varPk_RelacaoNecessidade As Integer, varFk_Requisitante As Integer, varFk_Sector As Integer, varFk_Escola As Integer, varNumero As Integer, varCodigo As String, varDataRelacao As DateTime, varDataEconomato As DateTime, varDataCabimentacao As DateTime, varDataAutorizacao As DateTime, varObservacoesRelacao As String, varObservacoesEconomato As String, varObservacoesCabimentacao As String, varObservacoesAutorizacao As String, varAnoEconomico As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varAtividade As String, varFf As String, varClEconomica As String, varFk_ClEconomica As Integer, varEncerrada As Boolean, varFk_Folio As Integer)
        Dim item As New RelacaoNecessidade()
        item.Pk_RelacaoNecessidade = varPk_RelacaoNecessidade
        item.Fk_Requisitante = varFk_Requisitante
        item.Fk_Sector = varFk_Sector
        item.Fk_Escola = varFk_Escola
        item.Numero = varNumero
        item.Codigo = varCodigo
        item.DataRelacao = varDataRelacao
        item.DataEconomato = varDataEconomato
        item.DataCabimentacao = varDataCabimentacao
        item.DataAutorizacao = varDataAutorizacao
        item.ObservacoesRelacao = varObservacoesRelacao
        item.ObservacoesEconomato = varObservacoesEconomato
        item.ObservacoesCabimentacao = varObservacoesCabimentacao
        item.ObservacoesAutorizacao = varObservacoesAutorizacao
        item.AnoEconomico = varAnoEconomico
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.Atividade = varAtividade
        item.Ff = varFf
        item.ClEconomica = varClEconomica
        item.Fk_ClEconomica = varFk_ClEconomica
        item.Encerrada = varEncerrada
        item.Fk_Folio = varFk_Folio
	    
        ' The constructor marked the object new. Clearing IsNew makes Save update the row
        ' identified by varPk_RelacaoNecessidade instead of inserting another.
        item.IsNew = False

        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#Region "Columns Struct"
		''' <summary>
		''' Positional accessors: each returns Schema.Columns at a fixed index that matches the
		''' Columns.Add order in GetTableSchema, from 0 for the key to 24 for FK_Folio. Reading
		''' Schema also triggers the build if needed.
		''' </summary>
		Public Shared ReadOnly Property Pk_RelacaoNecessidadeColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(0)
			End Get
        End Property
        
        Public Shared ReadOnly Property Fk_RequisitanteColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(1)
			End Get
        End Property
        
        Public Shared ReadOnly Property Fk_SectorColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(2)
			End Get
        End Property
        
        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(3)
			End Get
        End Property
        
        Public Shared ReadOnly Property NumeroColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(4)
			End Get
        End Property
        
        Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(5)
			End Get
        End Property
        
        ''' <summary>
        ''' Index 6 is DataRelacao because it is the seventh column added, right after Codigo at 5.
        ''' </summary>
        Public Shared ReadOnly Property DataRelacaoColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(6)
			End Get
        End Property
        
        Public Shared ReadOnly Property DataEconomatoColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(7)
			End Get
        End Property
        
        Public Shared ReadOnly Property DataCabimentacaoColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(8)
			End Get
        End Property
        
        Public Shared ReadOnly Property DataAutorizacaoColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(9)
			End Get
        End Property
        
        Public Shared ReadOnly Property ObservacoesRelacaoColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(10)
			End Get
        End Property
        
        Public Shared ReadOnly Property ObservacoesEconomatoColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(11)
			End Get
        End Property
        
        Public Shared ReadOnly Property ObservacoesCabimentacaoColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(12)
			End Get
        End Property
        
        Public Shared ReadOnly Property ObservacoesAutorizacaoColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(13)
			End Get
        End Property
        
        ''' <summary>
        ''' Index 14 is AnoEconomico, which follows the four Observacoes columns at 10 to 13.
        ''' </summary>
        Public Shared ReadOnly Property AnoEconomicoColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(14)
			End Get
        End Property
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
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
        
        Public Shared ReadOnly Property AtividadeColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(19)
			End Get
        End Property
        
        Public Shared ReadOnly Property FfColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(20)
			End Get
        End Property
        
        Public Shared ReadOnly Property ClEconomicaColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(21)
			End Get
        End Property
        
        Public Shared ReadOnly Property Fk_ClEconomicaColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(22)
			End Get
        End Property
        
        Public Shared ReadOnly Property EncerradaColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(23)
			End Get
        End Property
        
        ''' <summary>
        ''' Last index, 24. The definition holds exactly 25 columns, so this is the highest valid
        ''' position.
        ''' </summary>
        Public Shared ReadOnly Property Fk_FolioColumn() As TableSchema.TableColumn
            Get
            	Return Schema.Columns(24)
			End Get
        End Property
        
#End Region
	
#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names as shared strings, used by every property getter and
		''' setter and usable as LoadByParam's columnName. Members are named like the properties and
		''' valued like the columns; for example, Pk_RelacaoNecessidade holds
		''' "PK_RelacaoNecessidade".
		''' </summary>
		Public Structure Columns
		''' <summary>
		''' Visual Basic requires a Structure to declare at least one instance field. This field
		''' exists only for that and is not read anywhere in this class.
		''' </summary>
		Dim x As Integer
		Public Shared Pk_RelacaoNecessidade As String = "PK_RelacaoNecessidade"
        Public Shared Fk_Requisitante As String = "FK_Requisitante"
        Public Shared Fk_Sector As String = "FK_Sector"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared Numero As String = "Numero"
        Public Shared Codigo As String = "Codigo"
        Public Shared DataRelacao As String = "DataRelacao"
        Public Shared DataEconomato As String = "DataEconomato"
        Public Shared DataCabimentacao As String = "DataCabimentacao"
        Public Shared DataAutorizacao As String = "DataAutorizacao"
        Public Shared ObservacoesRelacao As String = "ObservacoesRelacao"
        Public Shared ObservacoesEconomato As String = "ObservacoesEconomato"
        Public Shared ObservacoesCabimentacao As String = "ObservacoesCabimentacao"
        Public Shared ObservacoesAutorizacao As String = "ObservacoesAutorizacao"
        Public Shared AnoEconomico As String = "AnoEconomico"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Atividade As String = "Atividade"
        ''' <summary>
        ''' The member is Ff but the value is "FF". This string, not the member name, is what
        ''' GetColumnValue and SetColumnValue receive.
        ''' </summary>
        Public Shared Ff As String = "FF"
        Public Shared ClEconomica As String = "ClEconomica"
        Public Shared Fk_ClEconomica As String = "FK_ClEconomica"
        Public Shared Encerrada As String = "Encerrada"
        ''' <summary>
        ''' Each value here must equal the ColumnName set in GetTableSchema, so that the properties
        ''' and the schema address the same column.
        ''' </summary>
        Public Shared Fk_Folio As String = "FK_Folio"
        
	End Structure
	
#End Region	
End Class
End Namespace
