' Maps one row of dbo.R_FacturaDeRequisicaoPorSinistro onto a SubSonic ActiveRecord. Each column
' value is held in the base record and exposed through a typed property keyed by the names in
' Columns. Every constructor calls SetSQLProps first, so the shared table schema exists before any
' value is set or loaded. That schema is built once, kept in BaseSchema and registered with the
' SubSonicProviderGallerex provider. Each nullable column pairs a value property, which puts a
' fixed placeholder in place of null, with a HasValue property that reads and sets the null state.
' The shared Insert and Update helpers fill a fresh record from their arguments and save it under
' the current user's name, and QuantiaSolicitar derives Valor minus Comparticipacao.
Option Explicit On
Imports SubSonic
Imports SubSonic.Query
Imports SubSonic.Utilities
Imports System.Data.SqlTypes
Imports System.Xml.Serialization
  
  
Namespace LorroTix.DALSASE
''' <summary>
''' This is an ActiveRecord class which wraps the R_FacturaDeRequisicaoPorSinistro table.
''' </summary>
<Serializable()> _
Public Class FacturaDeRequisicaoPorSinistro
    Inherits ActiveRecord(Of FacturaDeRequisicaoPorSinistro)
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Creates an unsaved record in three steps: build the schema, apply column defaults through
    ''' SetDefaults, then MarkNew so that a later Save treats the record as new.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Like the parameterless constructor, but SetDefaults is skipped. ForceDefaults runs only when
    ''' useDatabaseDefaults is True, so passing False leaves the record with no defaults applied by
    ''' this constructor.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Single call site for SetDefaults, shared by the key, parameter and parameterless
    ''' constructors.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Loads an existing row by its primary key value. Defaults are set first and LoadByKey runs
    ''' afterwards, and MarkNew is not called on this path.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
     
    ''' <summary>
    ''' Loads by matching one column against columnValue; columnName should be a database column
    ''' name as held in Columns. The call order matches the key constructor.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Only forwards to GetTableSchema. Its IsSchemaInitialized guard means the repeated calls from
    ''' every constructor do no work after the first build.
    ''' </summary>
    Protected Overloads Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region
#Region "Schema Accessor"
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema lazily on first access, so shared members such as CreateQuery and
            ' the column accessors work before any instance has been constructed.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property
    
    ''' <summary>
    ''' Builds the table definition only while IsSchemaInitialized is False, then registers it with
    ''' the SubSonicProviderGallerex provider. Columns are added in a fixed order, and the Schema
    ''' Access properties read them by index 0 to 12. Inserting, removing or reordering a column
    ''' here shifts those indexes.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("R_FacturaDeRequisicaoPorSinistro", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns
            
            Dim colvarPkFacturaDeRequisicaoPorSinistro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Primary key declared as an identity column (AutoIncrement), which is why the Insert
            ' helper never assigns it.
            colvarPkFacturaDeRequisicaoPorSinistro.ColumnName = "Pk_FacturaDeRequisicaoPorSinistro"
            colvarPkFacturaDeRequisicaoPorSinistro.DataType = DbType.Int32
            colvarPkFacturaDeRequisicaoPorSinistro.MaxLength = 0
            colvarPkFacturaDeRequisicaoPorSinistro.AutoIncrement = True
            colvarPkFacturaDeRequisicaoPorSinistro.IsNullable = False
            colvarPkFacturaDeRequisicaoPorSinistro.IsPrimaryKey = True
            colvarPkFacturaDeRequisicaoPorSinistro.IsForeignKey = False
            colvarPkFacturaDeRequisicaoPorSinistro.IsReadOnly = False
            schemaTable.Columns.Add(colvarPkFacturaDeRequisicaoPorSinistro)
            
            Dim colvarNumero As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumero.ColumnName = "Numero"
            ' AnsiString maps to non-Unicode text, with 200 as the declared length; Discriminacao
            ' below uses the same settings.
            colvarNumero.DataType = DbType.AnsiString
            colvarNumero.MaxLength = 200
            colvarNumero.AutoIncrement = False
            colvarNumero.IsNullable = False
            colvarNumero.IsPrimaryKey = False
            colvarNumero.IsForeignKey = False
            colvarNumero.IsReadOnly = False
            schemaTable.Columns.Add(colvarNumero)
            
            Dim colvarDiscriminacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDiscriminacao.ColumnName = "Discriminacao"
            colvarDiscriminacao.DataType = DbType.AnsiString
            colvarDiscriminacao.MaxLength = 200
            colvarDiscriminacao.AutoIncrement = False
            colvarDiscriminacao.IsNullable = False
            colvarDiscriminacao.IsPrimaryKey = False
            colvarDiscriminacao.IsForeignKey = False
            colvarDiscriminacao.IsReadOnly = False
            schemaTable.Columns.Add(colvarDiscriminacao)
            
            Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValor.ColumnName = "Valor"
            colvarValor.DataType = DbType.Double
            colvarValor.MaxLength = 0
            colvarValor.AutoIncrement = False
            colvarValor.IsNullable = False
            colvarValor.IsPrimaryKey = False
            colvarValor.IsForeignKey = False
            colvarValor.IsReadOnly = False
            ' DefaultSetting holds the SQL Server default expression; "((0))" makes the column
            ' default to 0 when no value is supplied.
            colvarValor.DefaultSetting = "((0))"
            schemaTable.Columns.Add(colvarValor)
            
            Dim colvarComparticipacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarComparticipacao.ColumnName = "Comparticipacao"
            colvarComparticipacao.DataType = DbType.Double
            colvarComparticipacao.MaxLength = 0
            colvarComparticipacao.AutoIncrement = False
            colvarComparticipacao.IsNullable = False
            colvarComparticipacao.IsPrimaryKey = False
            colvarComparticipacao.IsForeignKey = False
            colvarComparticipacao.IsReadOnly = False
            colvarComparticipacao.DefaultSetting = "((0))"
            schemaTable.Columns.Add(colvarComparticipacao)
            
            Dim colvarNumeroDocumentoGeral As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumeroDocumentoGeral.ColumnName = "NumeroDocumentoGeral"
            ' Integer column that is nullable yet still carries a 0 default expression.
            colvarNumeroDocumentoGeral.DataType = DbType.Int32
            colvarNumeroDocumentoGeral.MaxLength = 0
            colvarNumeroDocumentoGeral.AutoIncrement = False
            ' Because it is nullable, the NumeroDocumentoGeral property reads through Nullable(Of
            ' Integer) and has a matching HasValue property.
            colvarNumeroDocumentoGeral.IsNullable = True
            colvarNumeroDocumentoGeral.IsPrimaryKey = False
            colvarNumeroDocumentoGeral.IsForeignKey = False
            colvarNumeroDocumentoGeral.IsReadOnly = False
            colvarNumeroDocumentoGeral.DefaultSetting = "((0))"
            schemaTable.Columns.Add(colvarNumeroDocumentoGeral)
            
            Dim colvarDataPagamento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDataPagamento.ColumnName = "DataPagamento"
            colvarDataPagamento.DataType = DbType.DateTime
            colvarDataPagamento.MaxLength = 0
            colvarDataPagamento.AutoIncrement = False
            ' Nullable, so the DataPagamento getter returns 1 January 1900 when the stored value
            ' is null.
            colvarDataPagamento.IsNullable = True
            colvarDataPagamento.IsPrimaryKey = False
            colvarDataPagamento.IsForeignKey = False
            colvarDataPagamento.IsReadOnly = False
            schemaTable.Columns.Add(colvarDataPagamento)
            
            Dim colvarFkFacturaDeRequisicaoPorSinistroRequisicaoPorSinistro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkFacturaDeRequisicaoPorSinistroRequisicaoPorSinistro.ColumnName = "Fk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro"
            colvarFkFacturaDeRequisicaoPorSinistroRequisicaoPorSinistro.DataType = DbType.Int32
            colvarFkFacturaDeRequisicaoPorSinistroRequisicaoPorSinistro.MaxLength = 0
            colvarFkFacturaDeRequisicaoPorSinistroRequisicaoPorSinistro.AutoIncrement = False
            colvarFkFacturaDeRequisicaoPorSinistroRequisicaoPorSinistro.IsNullable = False
            colvarFkFacturaDeRequisicaoPorSinistroRequisicaoPorSinistro.IsPrimaryKey = False
            ' This is the only column here declared as a foreign key. It points at
            ' R_RequisicaoPorSinistro and is resolved by the RequisicaoPorSinistro property.
            colvarFkFacturaDeRequisicaoPorSinistroRequisicaoPorSinistro.IsForeignKey = True
            colvarFkFacturaDeRequisicaoPorSinistroRequisicaoPorSinistro.IsReadOnly = False
            colvarFkFacturaDeRequisicaoPorSinistroRequisicaoPorSinistro.DefaultSetting = "((0))"
            colvarFkFacturaDeRequisicaoPorSinistroRequisicaoPorSinistro.ForeignKeyTableName = "R_RequisicaoPorSinistro"
            schemaTable.Columns.Add(colvarFkFacturaDeRequisicaoPorSinistroRequisicaoPorSinistro)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = False
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            ' "(getdate())" makes the server's current date and time the default for CreatedOn;
            ' ModifiedOn below uses the same default.
            colvarCreatedOn.DefaultSetting = "(getdate())"
            schemaTable.Columns.Add(colvarCreatedOn)
            
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = False
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            colvarModifiedOn.DefaultSetting = "(getdate())"
            schemaTable.Columns.Add(colvarModifiedOn)
            
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' CreatedBy and ModifiedBy allow up to 255 characters and may be null.
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)
            
            Dim colvarFkTipoDiscriminacaoDespesa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The stored name uses an upper-case "FK_" prefix, and the Columns entry keeps that
            ' exact spelling while the property is named Fk_TipoDiscriminacaoDespesa. The column
            ' is nullable and is declared as a plain integer with no foreign table.
            colvarFkTipoDiscriminacaoDespesa.ColumnName = "FK_TipoDiscriminacaoDespesa"
            colvarFkTipoDiscriminacaoDespesa.DataType = DbType.Int32
            colvarFkTipoDiscriminacaoDespesa.MaxLength = 0
            colvarFkTipoDiscriminacaoDespesa.AutoIncrement = False
            colvarFkTipoDiscriminacaoDespesa.IsNullable = True
            colvarFkTipoDiscriminacaoDespesa.IsPrimaryKey = False
            colvarFkTipoDiscriminacaoDespesa.IsForeignKey = False
            colvarFkTipoDiscriminacaoDespesa.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkTipoDiscriminacaoDespesa)
            
            ' BaseSchema is what the Schema property returns, so assigning it here ends the lazy
            ' build for later accesses.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("R_FacturaDeRequisicaoPorSinistro", schemaTable)
        End If
    End Sub
    
#End Region
#Region "Query Accessor"
    Public Shared Function CreateQuery() As Query
        ' Returns a SubSonic Query over this table. Going through Schema guarantees the table
        ' definition is built first.
        Return New Query(Schema)
    End Function
#End Region
#Region "Columns Struct"
    Public Structure Columns
        
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member. This field satisfies
        ''' that rule so Columns can serve as a holder of shared name constants.
        ''' </summary>
        Dim x As Integer
        
        ''' <summary>
        ''' Each value is the exact database column name passed to GetColumnValue and
        ''' SetColumnValue. Changing one breaks the link between a property and its column.
        ''' </summary>
        Public Shared Pk_FacturaDeRequisicaoPorSinistro As String = "Pk_FacturaDeRequisicaoPorSinistro"
        Public Shared Numero As String = "Numero"
        Public Shared Discriminacao As String = "Discriminacao"
        Public Shared Valor As String = "Valor"
        Public Shared Comparticipacao As String = "Comparticipacao"
        Public Shared NumeroDocumentoGeral As String = "NumeroDocumentoGeral"
        Public Shared DataPagamento As String = "DataPagamento"
        Public Shared Fk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro As String = "Fk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Fk_TipoDiscriminacaoDespesa As String = "FK_TipoDiscriminacaoDespesa"

    End Structure
#End Region
#Region "Foreign Keys"
#End Region
#Region "Properties"
    
    <XmlAttribute("Pk_FacturaDeRequisicaoPorSinistro")> _
    Public Property Pk_FacturaDeRequisicaoPorSinistro() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_FacturaDeRequisicaoPorSinistro)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_FacturaDeRequisicaoPorSinistro, value)
        End Set
    End Property
    
    <XmlAttribute("Numero")> _
    Public Property Numero() As String
        Get
            Return GetColumnValue(Of String)(Columns.Numero)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Numero, value)
        End Set
    End Property
    
    <XmlAttribute("Discriminacao")> _
    Public Property Discriminacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Discriminacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Discriminacao, value)
        End Set
    End Property
    
    <XmlAttribute("Valor")> _
    Public Property Valor() As Double
        Get
            Return GetColumnValue(Of Double)(Columns.Valor)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Valor, value)
        End Set
    End Property
    
    <XmlAttribute("Comparticipacao")> _
    Public Property Comparticipacao() As Double
        Get
            Return GetColumnValue(Of Double)(Columns.Comparticipacao)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Comparticipacao, value)
        End Set
    End Property
    
    <XmlAttribute("NumeroDocumentoGeral")> _
    Public Property NumeroDocumentoGeral() As Integer
        Get
            ' Null reads as 0, so a stored 0 and a missing value look the same here; use
            ' NumeroDocumentoGeralHasValue to tell them apart.
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroDocumentoGeral)
            If temp.HasValue = False Then
                Return 0
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroDocumentoGeral, value)
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this helper flag out of XML serialization; only the value property is
    ''' written as an attribute.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumeroDocumentoGeralHasValue() As Boolean
        Get
            If(GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroDocumentoGeral).HasValue = False) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False stores Nothing, which is database null. Setting True writes 0 only if
            ' the column is currently null and otherwise leaves the value alone. Example: null
            ' then True gives 0, while 42 then True stays 42.
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroDocumentoGeral)
            If Not value Then
                SetColumnValue(Columns.NumeroDocumentoGeral, Nothing)
            ElseIf value And temp.HasValue = False Then
                SetColumnValue(Columns.NumeroDocumentoGeral, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("DataPagamento")> _
    Public Property DataPagamento() As DateTime
        Get
            ' Null is reported as 1900-01-01 rather than raising, so callers comparing dates
            ' should check DataPagamentoHasValue first.
            Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPagamento)
            If temp.HasValue = False Then
                Return New DateTime(1900, 1, 1)
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataPagamento, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property DataPagamentoHasValue() As Boolean
        Get
            If(GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPagamento).HasValue = False) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as NumeroDocumentoGeralHasValue, except the placeholder written when True
            ' is set on a null date is 1900-01-01.
            Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPagamento)
            If Not value Then
                SetColumnValue(Columns.DataPagamento, Nothing)
            ElseIf value And temp.HasValue = False Then
                SetColumnValue(Columns.DataPagamento, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    <XmlAttribute("Fk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro")> _
    Public Property Fk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro() As Integer
        Get
            ' Not nullable, so it is read directly as Integer. RequisicaoPorSinistro uses this
            ' value to fetch the parent row.
            Return GetColumnValue(Of Integer)(Columns.Fk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro, value)
        End Set
    End Property
    
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' CreatedOn and ModifiedOn have getdate() defaults in the schema, while these
            ' properties just read and write whatever value is held.
            Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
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
    
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
    
    <XmlAttribute("Fk_TipoDiscriminacaoDespesa")> _
    Public Property Fk_TipoDiscriminacaoDespesa() As Integer
        Get
            ' Same null-to-0 rule as NumeroDocumentoGeral.
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoDiscriminacaoDespesa)
            If temp.HasValue = False Then
                Return 0
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_TipoDiscriminacaoDespesa, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_TipoDiscriminacaoDespesaHasValue() As Boolean
        Get
            If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoDiscriminacaoDespesa).HasValue = False) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Mirrors the other HasValue setters: False clears the column to null, and True fills
            ' in 0 only when it is null.
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoDiscriminacaoDespesa)
            If Not value Then
                SetColumnValue(Columns.Fk_TipoDiscriminacaoDespesa, Nothing)
            ElseIf value And temp.HasValue = False Then
                SetColumnValue(Columns.Fk_TipoDiscriminacaoDespesa, 0)
            End If
        End Set
    End Property
    
#End Region
    
#Region "Foreign Key Properties"
    
    Public Property RequisicaoPorSinistro() As RequisicaoPorSinistro
        Get
            ' Calls FetchByID with the current foreign key on every read. Nothing is cached in
            ' this class, so each read repeats the lookup.
            Return RequisicaoPorSinistro.FetchByID(Me.Fk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro)
        End Get
        Set(ByVal value As RequisicaoPorSinistro)
            ' Copies only the parent's key into the column, and the parent itself is not saved
            ' here. The value must not be Nothing, since its Pk_RequisicaoPorSinistro is read
            ' directly.
            SetColumnValue("Fk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro", value.Pk_RequisicaoPorSinistro)
        End Set
    End Property
    
#End Region
    
    
#Region "Aggregate Properties"
    
#End Region
    
#Region "Helper Methods"
    
    ''' <summary>
    ''' Builds a new record, assigns every column except the identity key, and saves it. The
    ''' nullable columns NumeroDocumentoGeral, DataPagamento and Fk_TipoDiscriminacaoDespesa are set
    ''' through their value properties, so this helper always writes a number or a date to them and
    ''' never null.
    ''' </summary>
    Public Shared Sub Insert(ByVal varNumero As String, ByVal varDiscriminacao As String, ByVal varValor As Double, ByVal varComparticipacao As Double, ByVal varNumeroDocumentoGeral As Integer, ByVal varDataPagamento As DateTime, ByVal varFk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro As Integer, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String, ByVal varFk_TipoDiscriminacaoDespesa As Integer)
        Dim item As New FacturaDeRequisicaoPorSinistro()
        
        item.Numero = varNumero
        
        item.Discriminacao = varDiscriminacao
        
        item.Valor = varValor
        
        item.Comparticipacao = varComparticipacao
        
        item.NumeroDocumentoGeral = varNumeroDocumentoGeral
        
        item.DataPagamento = varDataPagamento
        
        item.Fk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro = varFk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro
        
        item.CreatedOn = varCreatedOn
        
        item.ModifiedOn = varModifiedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedBy = varModifiedBy
        
        item.Fk_TipoDiscriminacaoDespesa = varFk_TipoDiscriminacaoDespesa
        
        ' Saves under the web request user's name when an HTTP context is present, and otherwise
        ' under the current thread principal's name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    ''' <summary>
    ''' Builds a fresh record instead of loading the row. Every column, including CreatedOn and
    ''' CreatedBy, is therefore overwritten with the arguments passed.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FacturaDeRequisicaoPorSinistro As Integer, ByVal varNumero As String, ByVal varDiscriminacao As String, ByVal varValor As Double, ByVal varComparticipacao As Double, ByVal varNumeroDocumentoGeral As Integer, ByVal varDataPagamento As DateTime, ByVal varFk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro As Integer, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String, ByVal varFk_TipoDiscriminacaoDespesa As Integer)
        Dim item As New FacturaDeRequisicaoPorSinistro()
        
        item.Pk_FacturaDeRequisicaoPorSinistro = varPk_FacturaDeRequisicaoPorSinistro
        
        item.Numero = varNumero
        
        item.Discriminacao = varDiscriminacao
        
        item.Valor = varValor
        
        item.Comparticipacao = varComparticipacao
        
        item.NumeroDocumentoGeral = varNumeroDocumentoGeral
        
        item.DataPagamento = varDataPagamento
        
        item.Fk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro = varFk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistro
        
        item.CreatedOn = varCreatedOn
        
        item.ModifiedOn = varModifiedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedBy = varModifiedBy
        
        item.Fk_TipoDiscriminacaoDespesa = varFk_TipoDiscriminacaoDespesa
        
        ' Clearing IsNew makes Save write to the existing row identified by
        ' varPk_FacturaDeRequisicaoPorSinistro instead of inserting a new one.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region
    
    
#Region "Schema Access"
    
    Public Shared ReadOnly Property Pk_FacturaDeRequisicaoPorSinistroColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is the first column added in GetTableSchema, and every accessor below
            ' depends on that insertion order.
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property NumeroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property DiscriminacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property ComparticipacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property NumeroDocumentoGeralColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataPagamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_FacturaDeRequisicaoPorSinistro_RequisicaoPorSinistroColumn() As TableSchema.TableColumn
        Get
            ' Index 7 is the foreign key column, the eighth one added.
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_TipoDiscriminacaoDespesaColumn() As TableSchema.TableColumn
        Get
            ' Index 12 is the last column added; a column appended to GetTableSchema would take
            ' index 13.
            Return Schema.Columns(12)
        End Get
    End Property
    
#End Region
    ''' <summary>
    ''' Valor minus Comparticipacao, with no lower bound. For example, Valor 1500 and
    ''' Comparticipacao 400 give 1100, while Comparticipacao 1800 gives -300.
    ''' </summary>
    Public ReadOnly Property QuantiaSolicitar() As Double
        Get
            Return Valor - Comparticipacao
        End Get
    End Property
End Class

End Namespace
