' Maps one row of the dbo.DocumentosTurma table, reached through the provider named
' SubSonicProviderImagens, onto a SubSonic active record. The shared GetTableSchema builds the
' column list once and registers it with that provider, and all four constructors and the Schema
' property go through it, so the schema exists before any column is read or written. Typed
' properties wrap GetColumnValue and SetColumnValue using the names held in the Columns structure.
' For the numeric, date and Boolean columns they turn database NULL into 0, False or 1 January
' 1900, with a HasValue companion to tell the two apart. The shared Insert and Update helpers
' build a fresh instance from flat arguments and save it under the current user's name, while the
' *Column properties return schema columns by position.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS

''' <summary>
''' Active record for the DocumentosTurma table.
''' </summary>
<Serializable()> _
Public Class DocumentosTurma
    Inherits ActiveRecord(Of DocumentosTurma)
    #Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Creates an unsaved record. The schema is ensured first so that SetDefaults has column
    ''' definitions to work on. MarkNew then flags the instance as new, the same flag Update clears
    ''' to make Save write to an existing row.
    ''' </summary>
    Public Sub New()
        SetSQLProps
        InitSetDefaults
        MarkNew
    End Sub
    
    ''' <summary>
    ''' Never calls SetDefaults. When useDatabaseDefaults is True it calls ForceDefaults instead;
    ''' when False no default step runs at all and the columns keep whatever the base class starts
    ''' them with. The record is still marked new, as in the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps
        If useDatabaseDefaults then
            ForceDefaults
        End If
        MarkNew
    End Sub
    
	''' <summary>
	''' Shared step for the parameterless, key and column-value constructors; the
	''' useDatabaseDefaults constructor bypasses it.
	''' </summary>
	Private Sub InitSetDefaults()
		SetDefaults
	End Sub
	
    ''' <summary>
    ''' Loads an existing row by primary key. Unlike the two constructors above, this one does not
    ''' call MarkNew. Defaults are applied before LoadByKey runs.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps
        InitSetDefaults
        LoadByKey( keyID )
    End Sub
     
    ''' <summary>
    ''' Loads by a single column match. columnName should be one of the Columns strings, for example
    ''' Columns.Fk_Turma, whose value "FK_Turma" is the ColumnName registered in GetTableSchema; the
    ''' property name Fk_Turma differs in case.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps
        InitSetDefaults
        LoadByParam(columnName, columnValue)
    End Sub
    
    ''' <summary>
    ''' Called at the start of every constructor. After the first call GetTableSchema only checks
    ''' IsSchemaInitialized and returns, so repeated construction does not rebuild the column list.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema
    End Sub
    
    #End Region
    
    #Region "Schema and Query Accessor"
    ''' <summary>
    ''' Lazily builds the schema when BaseSchema is still Nothing, so shared callers such as
    ''' CreateQuery and the *Column properties work even if no instance has been constructed yet.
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
    ''' Builds the table definition once per process, guarded by IsSchemaInitialized. Columns are
    ''' added in a fixed order, and that order is what the *Column properties rely on when they
    ''' index Schema.Columns from 0 (PK_DocumentosTurma) to 16 (DadosPessoais). Inserting or
    ''' reordering a column here shifts every later index. Only the primary key is AutoIncrement and
    ''' non-nullable; the other sixteen columns all allow NULL.
    ''' </summary>
    Private Shared Sub GetTableSchema()           
        If Not IsSchemaInitialized Then        
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("DocumentosTurma", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns
            
            Dim colvarPk_DocumentosTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Identity key with AutoIncrement set. Insert never assigns it, while Update sets it
            ' explicitly to name the row being overwritten.
            colvarPk_DocumentosTurma.ColumnName = "PK_DocumentosTurma"
            colvarPk_DocumentosTurma.DataType = DbType.Int32
            colvarPk_DocumentosTurma.MaxLength = 0
            colvarPk_DocumentosTurma.AutoIncrement = true
            colvarPk_DocumentosTurma.IsNullable = false
            colvarPk_DocumentosTurma.IsPrimaryKey = true
            colvarPk_DocumentosTurma.IsForeignKey = false
            colvarPk_DocumentosTurma.IsReadOnly = false
            
            schemaTable.Columns.Add(colvarPk_DocumentosTurma)
            
            Dim colvarFk_Turma As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Declared with IsForeignKey false, so this schema records no relation for the column;
            ' it is handled as a plain nullable integer.
            colvarFk_Turma.ColumnName = "FK_Turma"
            colvarFk_Turma.DataType = DbType.Int32
            colvarFk_Turma.MaxLength = 0
            colvarFk_Turma.AutoIncrement = false
            colvarFk_Turma.IsNullable = true
            colvarFk_Turma.IsPrimaryKey = false
            colvarFk_Turma.IsForeignKey = false
            colvarFk_Turma.IsReadOnly = false
            
            schemaTable.Columns.Add(colvarFk_Turma)
            
            Dim colvarAplicacaoOrigem As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Nullable integer read through the AplicacaoOrigem property, where NULL is reported
            ' as 0.
            colvarAplicacaoOrigem.ColumnName = "AplicacaoOrigem"
            colvarAplicacaoOrigem.DataType = DbType.Int32
            colvarAplicacaoOrigem.MaxLength = 0
            colvarAplicacaoOrigem.AutoIncrement = false
            colvarAplicacaoOrigem.IsNullable = true
            colvarAplicacaoOrigem.IsPrimaryKey = false
            colvarAplicacaoOrigem.IsForeignKey = false
            colvarAplicacaoOrigem.IsReadOnly = false
            
            schemaTable.Columns.Add(colvarAplicacaoOrigem)
            
            Dim colvarDataDocumento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDataDocumento.ColumnName = "DataDocumento"
            ' Nullable date; the DataDocumento getter reports NULL as 1 January 1900.
            colvarDataDocumento.DataType = DbType.DateTime
            colvarDataDocumento.MaxLength = 0
            colvarDataDocumento.AutoIncrement = false
            colvarDataDocumento.IsNullable = true
            colvarDataDocumento.IsPrimaryKey = false
            colvarDataDocumento.IsForeignKey = false
            colvarDataDocumento.IsReadOnly = false
            
            schemaTable.Columns.Add(colvarDataDocumento)
            
            Dim colvarEntidade As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEntidade.ColumnName = "Entidade"
            colvarEntidade.DataType = DbType.AnsiString
            ' AnsiString lengths in this table are 255 here and for NomeFicheiro, 500 for Assunto,
            ' and 250 for CreatedBy, ModifiedBy and DeletedBy.
            colvarEntidade.MaxLength = 255
            colvarEntidade.AutoIncrement = false
            colvarEntidade.IsNullable = true
            colvarEntidade.IsPrimaryKey = false
            colvarEntidade.IsForeignKey = false
            colvarEntidade.IsReadOnly = false
            
            schemaTable.Columns.Add(colvarEntidade)
            
            Dim colvarAssunto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAssunto.ColumnName = "Assunto"
            colvarAssunto.DataType = DbType.AnsiString
            colvarAssunto.MaxLength = 500
            colvarAssunto.AutoIncrement = false
            colvarAssunto.IsNullable = true
            colvarAssunto.IsPrimaryKey = false
            colvarAssunto.IsForeignKey = false
            colvarAssunto.IsReadOnly = false
            
            schemaTable.Columns.Add(colvarAssunto)
            
            Dim colvarNomeFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNomeFicheiro.ColumnName = "NomeFicheiro"
            colvarNomeFicheiro.DataType = DbType.AnsiString
            colvarNomeFicheiro.MaxLength = 255
            colvarNomeFicheiro.AutoIncrement = false
            colvarNomeFicheiro.IsNullable = true
            colvarNomeFicheiro.IsPrimaryKey = false
            colvarNomeFicheiro.IsForeignKey = false
            colvarNomeFicheiro.IsReadOnly = false
            
            schemaTable.Columns.Add(colvarNomeFicheiro)
            
            Dim colvarDocumento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDocumento.ColumnName = "Documento"
            colvarDocumento.DataType = DbType.Binary
            ' 2147483647 is Int32.MaxValue, so the binary column carries no practical length cap.
            ' The whole file content travels as the single Documento byte array.
            colvarDocumento.MaxLength = 2147483647
            colvarDocumento.AutoIncrement = false
            colvarDocumento.IsNullable = true
            colvarDocumento.IsPrimaryKey = false
            colvarDocumento.IsForeignKey = false
            colvarDocumento.IsReadOnly = false
            
            schemaTable.Columns.Add(colvarDocumento)
            
            Dim colvarPublicar As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPublicar.ColumnName = "Publicar"
            ' Nullable Boolean; the Publicar getter reports NULL as False, and PublicarHasValue
            ' tells an unset flag from an explicit False.
            colvarPublicar.DataType = DbType.Boolean
            colvarPublicar.MaxLength = 0
            colvarPublicar.AutoIncrement = false
            colvarPublicar.IsNullable = true
            colvarPublicar.IsPrimaryKey = false
            colvarPublicar.IsForeignKey = false
            colvarPublicar.IsReadOnly = false
            
            schemaTable.Columns.Add(colvarPublicar)
            
            Dim colvarPublicarAte As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPublicarAte.ColumnName = "PublicarAte"
            colvarPublicarAte.DataType = DbType.DateTime
            colvarPublicarAte.MaxLength = 0
            colvarPublicarAte.AutoIncrement = false
            colvarPublicarAte.IsNullable = true
            colvarPublicarAte.IsPrimaryKey = false
            colvarPublicarAte.IsForeignKey = false
            colvarPublicarAte.IsReadOnly = false
            
            schemaTable.Columns.Add(colvarPublicarAte)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' CreatedOn through DeletedBy form a block of six nullable audit columns, alternating
            ' DateTime and AnsiString(250). Insert and Update assign each of them from their own
            ' arguments.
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
            
            Dim colvarDadosPessoais As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDadosPessoais.ColumnName = "DadosPessoais"
            ' Last column, index 16; any new column added after it takes index 17 and needs its
            ' own accessor in the Columns Struct region.
            colvarDadosPessoais.DataType = DbType.Boolean
            colvarDadosPessoais.MaxLength = 0
            colvarDadosPessoais.AutoIncrement = false
            colvarDadosPessoais.IsNullable = true
            colvarDadosPessoais.IsPrimaryKey = false
            colvarDadosPessoais.IsForeignKey = false
            colvarDadosPessoais.IsReadOnly = false
            
            schemaTable.Columns.Add(colvarDadosPessoais)
            
            ' Assigning BaseSchema is what lets the Schema property skip its rebuild on later
            ' calls.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderImagens").AddSchema("DocumentosTurma",schemaTable)
        End If
    End Sub
    
    ''' <summary>
    ''' Returns a new query object on every call. Going through Schema rather than BaseSchema
    ''' guarantees the table definition is built first.
    ''' </summary>
    Public Shared Function CreateQuery() As SubSonic.Query
        Return New SubSonic.Query(Schema)
    End Function
    #End Region
    
    #Region "Props"
    
	''' <summary>
	''' Read as a plain Int32 instead of a Nullable wrapper, because the key column is declared
	''' non-nullable in the schema.
	''' </summary>
	<XmlAttribute("Pk_DocumentosTurma")> _
	Public Property Pk_DocumentosTurma() As Int32
		Get
			Return GetColumnValue(Of Int32)(Columns.Pk_DocumentosTurma)
		End Get
		Set(ByVal value As Int32)
			SetColumnValue(Columns.Pk_DocumentosTurma, value)
		End Set
	End Property
	
	<XmlAttribute("Fk_Turma")> _
	Public Property Fk_Turma() As Integer
		Get
			' NULL is reported as 0, so here a stored 0 and a missing value look the same.
			' Example: a row with FK_Turma NULL gives Fk_Turma = 0 and Fk_TurmaHasValue = False,
			' while a stored 0 gives 0 and True.
			Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
			If Not resultValue.HasValue Then
				Return 0
			Else
				Return resultValue.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Turma, value)
		End Set
	End Property
	
	''' <summary>
	''' Excluded from XML because it is derived from the same column that Fk_Turma already
	''' serialises.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_TurmaHasValue() As Boolean
		Get
			If [GetColumnValue](Of Nullable(Of Int32))(Columns.Fk_Turma).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			' Three cases. False writes NULL. True on a NULL column stores 0. True on a column
			' that already holds a value, say 42, leaves 42 untouched.
			Dim columnValue As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Turma)
			If Not value Then
				SetColumnValue(Columns.Fk_Turma, Nothing)
			ElseIf value And Not columnValue.HasValue Then
				SetColumnValue(Columns.Fk_Turma, 0)
			End If
		End Set
	End Property
	
	<XmlAttribute("AplicacaoOrigem")> _
	Public Property AplicacaoOrigem() As Integer
		Get
			' Same rule as Fk_Turma: NULL reads as 0, and AplicacaoOrigemHasValue separates the
			' two.
			Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AplicacaoOrigem)
			If Not resultValue.HasValue Then
				Return 0
			Else
				Return resultValue.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.AplicacaoOrigem, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property AplicacaoOrigemHasValue() As Boolean
		Get
			If [GetColumnValue](Of Nullable(Of Int32))(Columns.AplicacaoOrigem).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			' False clears the column to NULL; True stores 0 only when the column is currently
			' NULL and otherwise changes nothing.
			Dim columnValue As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.AplicacaoOrigem)
			If Not value Then
				SetColumnValue(Columns.AplicacaoOrigem, Nothing)
			ElseIf value And Not columnValue.HasValue Then
				SetColumnValue(Columns.AplicacaoOrigem, 0)
			End If
		End Set
	End Property
	
	<XmlAttribute("DataDocumento")> _
	Public Property DataDocumento() As DateTime
		Get
			Dim resultValue As DateTime
			' NULL is reported as 1 January 1900, not DateTime.MinValue. The HasValue setter below
			' stores the same date, so both paths use one placeholder.
			Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDocumento)
			If Not columnValue.HasValue Then
				resultValue = New DateTime(1900, 1, 1)
			Else
				resultValue = columnValue.Value
			End If
			Return resultValue
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.DataDocumento, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property DataDocumentoHasValue() As Boolean
		Get
			If [GetColumnValue](Of Nullable(Of DateTime))(Columns.DataDocumento).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			' True on a NULL column stores 1900-01-01 as a real value. After that
			' DataDocumentoHasValue reads True, and the getter returns the same date it would have
			' shown for NULL.
			Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDocumento)
			If Not value Then
				SetColumnValue(Columns.DataDocumento, Nothing)
			ElseIf value And Not columnValue.HasValue Then
				SetColumnValue(Columns.DataDocumento, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property
	
	<XmlAttribute("Entidade")> _
	Public Property Entidade() As String
		Get
			' String columns get no substitute value and no HasValue companion; the getter returns
			' whatever GetColumnValue yields.
			Return GetColumnValue(Of String)(Columns.Entidade)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Entidade, value)
		End Set
	End Property
	
	<XmlAttribute("Assunto")> _
	Public Property Assunto() As String
		Get
			Return GetColumnValue(Of String)(Columns.Assunto)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Assunto, value)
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
	
	<XmlAttribute("Documento")> _
	Public Property Documento() As Byte()
		Get
			' The whole file is held in memory as one array. Under the XmlAttribute mapping,
			' XmlSerializer writes a byte array as base64 text.
			Return GetColumnValue(Of Byte())(Columns.Documento)
		End Get
		Set(ByVal value As Byte())
			SetColumnValue(Columns.Documento, value)
		End Set
	End Property
	
	<XmlAttribute("Publicar")> _
	Public Property Publicar() As Boolean
		Get
			' NULL reads as False, so PublicarHasValue is the only way to tell an unset flag from
			' an explicit False.
			Dim resultValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Publicar)
			If Not resultValue.HasValue Then
				Return False
			Else
				Return resultValue.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.Publicar, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property PublicarHasValue() As Boolean
		Get
			If [GetColumnValue](Of Nullable(Of Boolean))(Columns.Publicar).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			' True on a NULL column stores False, so the flag becomes set while Publicar keeps
			' reading False.
			Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Publicar)
			If Not value Then
				SetColumnValue(Columns.Publicar, Nothing)
			ElseIf value And Not columnValue.HasValue Then
				SetColumnValue(Columns.Publicar, false)
			End If
		End Set
	End Property
	
	<XmlAttribute("PublicarAte")> _
	Public Property PublicarAte() As DateTime
		Get
			Dim resultValue As DateTime
			' NULL is reported as 1 January 1900, the same placeholder used for DataDocumento.
			Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.PublicarAte)
			If Not columnValue.HasValue Then
				resultValue = New DateTime(1900, 1, 1)
			Else
				resultValue = columnValue.Value
			End If
			Return resultValue
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.PublicarAte, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property PublicarAteHasValue() As Boolean
		Get
			If [GetColumnValue](Of Nullable(Of DateTime))(Columns.PublicarAte).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			' Same three cases as DataDocumentoHasValue, using 1900-01-01 as the value stored when
			' True meets NULL.
			Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.PublicarAte)
			If Not value Then
				SetColumnValue(Columns.PublicarAte, Nothing)
			ElseIf value And Not columnValue.HasValue Then
				SetColumnValue(Columns.PublicarAte, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property
	
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As DateTime
		Get
			Dim resultValue As DateTime
			' NULL is reported as 1 January 1900; CreatedOnHasValue distinguishes that placeholder
			' from NULL.
			Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			If Not columnValue.HasValue Then
				resultValue = New DateTime(1900, 1, 1)
			Else
				resultValue = columnValue.Value
			End If
			Return resultValue
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
		Get
			If [GetColumnValue](Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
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
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property
	
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn() As DateTime
		Get
			Dim resultValue As DateTime
			' Same 1900-01-01 substitution for NULL as the other date columns.
			Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			If Not columnValue.HasValue Then
				resultValue = New DateTime(1900, 1, 1)
			Else
				resultValue = columnValue.Value
			End If
			Return resultValue
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
		Get
			If [GetColumnValue](Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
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
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.ModifiedBy, value)
		End Set
	End Property
	
	<XmlAttribute("DeletedOn")> _
	Public Property DeletedOn() As DateTime
		Get
			Dim resultValue As DateTime
			' Same 1900-01-01 substitution for NULL as the other date columns.
			Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
			If Not columnValue.HasValue Then
				resultValue = New DateTime(1900, 1, 1)
			Else
				resultValue = columnValue.Value
			End If
			Return resultValue
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.DeletedOn, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property DeletedOnHasValue() As Boolean
		Get
			If [GetColumnValue](Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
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
			Return GetColumnValue(Of String)(Columns.DeletedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.DeletedBy, value)
		End Set
	End Property
	
	<XmlAttribute("DadosPessoais")> _
	Public Property DadosPessoais() As Boolean
		Get
			' NULL reads as False, exactly as for Publicar; DadosPessoaisHasValue separates the
			' two.
			Dim resultValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.DadosPessoais)
			If Not resultValue.HasValue Then
				Return False
			Else
				Return resultValue.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.DadosPessoais, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property DadosPessoaisHasValue() As Boolean
		Get
			If [GetColumnValue](Of Nullable(Of Boolean))(Columns.DadosPessoais).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			' False writes NULL; True on a NULL column stores False, and True on a set value
			' leaves it as it is.
			Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.DadosPessoais)
			If Not value Then
				SetColumnValue(Columns.DadosPessoais, Nothing)
			ElseIf value And Not columnValue.HasValue Then
				SetColumnValue(Columns.DadosPessoais, false)
			End If
		End Set
	End Property
	
    #End Region
    
    
    #Region "ObjectDataSource support"
    
    
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert( _
    ByVal varFk_Turma As Integer, _
    ByVal varAplicacaoOrigem As Integer, _
    ByVal varDataDocumento As DateTime, _
    ByVal varEntidade As String, _
    ByVal varAssunto As String, _
    ByVal varNomeFicheiro As String, _
    ByVal varDocumento As Byte(), _
    ByVal varPublicar As Boolean, _
    ByVal varPublicarAte As DateTime, _
    ByVal varCreatedOn As DateTime, _
    ByVal varCreatedBy As String, _
    ByVal varModifiedOn As DateTime, _
    ByVal varModifiedBy As String, _
    ByVal varDeletedOn As DateTime, _
    ByVal varDeletedBy As String, _
    ByVal varDadosPessoais As Boolean)
		' Starts from the parameterless constructor, so defaults and MarkNew apply before the
		' arguments overwrite every column except the key. Each value-typed argument is
		' non-nullable, so none of those columns can be left NULL through this helper. Passing 0
		' for varFk_Turma stores 0, and passing New DateTime(1900, 1, 1) stores that date as a
		' value.
		Dim item As New DocumentosTurma()
		
		item.Fk_Turma = varFk_Turma
		
		item.AplicacaoOrigem = varAplicacaoOrigem
		
		item.DataDocumento = varDataDocumento
		
		item.Entidade = varEntidade
		
		item.Assunto = varAssunto
		
		item.NomeFicheiro = varNomeFicheiro
		
		item.Documento = varDocumento
		
		item.Publicar = varPublicar
		
		item.PublicarAte = varPublicarAte
		
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
		item.DeletedOn = varDeletedOn
		
		item.DeletedBy = varDeletedBy
		
		' Last assignment before saving; at this point every non-key column holds a
		' caller-supplied value, though the string and byte-array arguments may still be Nothing.
		item.DadosPessoais = varDadosPessoais
		
		' The saving user name comes from the web request's user when an HttpContext exists.
		' Otherwise it comes from the thread's current principal, so the helper also runs outside
		' an ASP.NET request.
		If System.Web.HttpContext.Current IsNot Nothing then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	''' <summary>
	''' Updates a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Update( _
    ByVal varPk_DocumentosTurma As Int32, _
    ByVal varFk_Turma As Integer, _
    ByVal varAplicacaoOrigem As Integer, _
    ByVal varDataDocumento As DateTime, _
    ByVal varEntidade As String, _
    ByVal varAssunto As String, _
    ByVal varNomeFicheiro As String, _
    ByVal varDocumento As Byte(), _
    ByVal varPublicar As Boolean, _
    ByVal varPublicarAte As DateTime, _
    ByVal varCreatedOn As DateTime, _
    ByVal varCreatedBy As String, _
    ByVal varModifiedOn As DateTime, _
    ByVal varModifiedBy As String, _
    ByVal varDeletedOn As DateTime, _
    ByVal varDeletedBy As String, _
    ByVal varDadosPessoais As Boolean)
		' No row is read first. Every column, including Documento and the audit fields, is
		' overwritten with the arguments, so callers must pass the full current values. For
		' example, they must pass the existing Documento bytes to keep the stored file.
		Dim item As New DocumentosTurma()
		
		' The only identification of the target row; a key that matches no row is not checked
		' here.
		item.Pk_DocumentosTurma = varPk_DocumentosTurma
		
		item.Fk_Turma = varFk_Turma
		
		item.AplicacaoOrigem = varAplicacaoOrigem
		
		item.DataDocumento = varDataDocumento
		
		item.Entidade = varEntidade
		
		item.Assunto = varAssunto
		
		item.NomeFicheiro = varNomeFicheiro
		
		item.Documento = varDocumento
		
		item.Publicar = varPublicar
		
		item.PublicarAte = varPublicarAte
		
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
		item.DeletedOn = varDeletedOn
		
		item.DeletedBy = varDeletedBy
		
		item.DadosPessoais = varDadosPessoais
		
		' Cleared after the new record was marked new by the constructor, so Save takes the update
		' path for the row named by varPk_DocumentosTurma instead of inserting.
		item.IsNew = false
		' Same user-name choice as in Insert: request user when an HttpContext exists, thread
		' principal otherwise.
		If System.Web.HttpContext.Current IsNot Nothing then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
    #End Region
    

    
    #Region "Columns Struct"
    ''' <summary>
    ''' Index 0 depends on the add order in GetTableSchema; each accessor below uses the next
    ''' position, ending at 16.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DocumentosTurmaColumn() As TableSchema.TableColumn
        Get
            ' Goes through Schema, so the table definition is built on first use even without an
            ' instance.
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
        Get
            ' Index 1 returns FK_Turma only while it remains the second column added in
            ' GetTableSchema.
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property AplicacaoOrigemColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataDocumentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property EntidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property AssuntoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property NomeFicheiroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property DocumentoColumn() As TableSchema.TableColumn
        Get
            ' Index 7 returns the binary Documento column, the one declared with the
            ' Int32.MaxValue length.
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property PublicarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property PublicarAteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    
    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    
    Public Shared ReadOnly Property DadosPessoaisColumn() As TableSchema.TableColumn
        Get
            ' Index 16 is the last column; Schema.Columns holds seventeen entries in total.
            Return Schema.Columns(16)
        End Get
    End Property
    
    #End Region	
    
    #Region "Columns Struct"
    ''' <summary>
    ''' Holds the column-name strings that every typed property passes to GetColumnValue and
    ''' SetColumnValue. Each value must equal the ColumnName set in GetTableSchema, including the
    ''' upper-case PK_ and FK_ prefixes.
    ''' </summary>
    Public Structure Columns
         ''' <summary>
         ''' A Visual Basic Structure must declare at least one instance member, and this field
         ''' meets that rule, since all the names below are Shared.
         ''' </summary>
         Dim x as integer
         ''' <summary>
         ''' Differs in case from the property name Pk_DocumentosTurma; the string, not the property
         ''' name, identifies the column.
         ''' </summary>
         Public Shared Pk_DocumentosTurma As String = "PK_DocumentosTurma"
         ''' <summary>
         ''' "FK_Turma" is the schema name; LoadByParam callers should pass this field rather than
         ''' the property name.
         ''' </summary>
         Public Shared Fk_Turma As String = "FK_Turma"
         Public Shared AplicacaoOrigem As String = "AplicacaoOrigem"
         Public Shared DataDocumento As String = "DataDocumento"
         Public Shared Entidade As String = "Entidade"
         Public Shared Assunto As String = "Assunto"
         Public Shared NomeFicheiro As String = "NomeFicheiro"
         Public Shared Documento As String = "Documento"
         Public Shared Publicar As String = "Publicar"
         Public Shared PublicarAte As String = "PublicarAte"
         Public Shared CreatedOn As String = "CreatedOn"
         Public Shared CreatedBy As String = "CreatedBy"
         Public Shared ModifiedOn As String = "ModifiedOn"
         Public Shared ModifiedBy As String = "ModifiedBy"
         Public Shared DeletedOn As String = "DeletedOn"
         Public Shared DeletedBy As String = "DeletedBy"
         ''' <summary>
         ''' Seventeenth name, matching schema index 16 and the DadosPessoaisColumn accessor.
         ''' </summary>
         Public Shared DadosPessoais As String = "DadosPessoais"
    End Structure
    #End Region
    
End Class
End Namespace
