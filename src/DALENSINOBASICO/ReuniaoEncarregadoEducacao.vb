' Maps one row of the M_ReuniaoEncarregadoEducacao table onto a SubSonic ActiveRecord, and pairs
' it with a matching list type. The table schema is built once, on first use by any constructor,
' by Schema or by CreateQuery. It is then stored in BaseSchema and registered with the
' SubSonicProviderEnsinoBasico provider, and every column property and the index-based XColumn
' accessors read from it. Each typed property reaches its column through
' GetColumnValue/SetColumnValue, using the name held in Columns. Each nullable value column pairs
' a property that returns a default for NULL with a HasValue property that reads or sets the NULL
' state. Insert and Update fill a fresh record and Save it under the current user's name.
Option Strict Off
Option Explicit On

Imports SubSonic
Imports SubSonic.DataService
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq.Expressions
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' Strongly-typed collection for the ReuniaoEncarregadoEducacao class.
    ''' </summary>
    Partial Public Class ReuniaoEncarregadoEducacaoCollection
        Inherits ActiveList(Of ReuniaoEncarregadoEducacao, ReuniaoEncarregadoEducacaoCollection)
        
    End Class
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the M_ReuniaoEncarregadoEducacao table.
    ''' </summary>
    <Serializable()> _
    Partial Public Class ReuniaoEncarregadoEducacao
        Inherits ActiveRecord(Of ReuniaoEncarregadoEducacao)
        
        #Region ".ctors and Default Settings"
        
        ''' <summary>
        ''' SetSQLProps runs first so the table schema exists before anything touches a column.
        ''' MarkNew makes a later Save insert a row; Update below clears IsNew to get an update
        ''' instead.
        ''' </summary>
        Public Sub New()
            
            SetSQLProps
            InitSetDefaults
			MarkNew
        End Sub
        
        ''' <summary>
        ''' Unlike the parameterless constructor, this one skips SetDefaults. With True it applies
        ''' ForceDefaults instead; with False the record starts with no defaults at all. In both
        ''' cases it is marked new.
        ''' </summary>
        Public Sub New(useDatabaseDefaults as Boolean)
            
            SetSQLProps
            If useDatabaseDefaults then
				ForceDefaults
			End If
            MarkNew   
        End Sub
        
		Private Sub InitSetDefaults()
		    SetDefaults()
        End Sub
        
        ''' <summary>
        ''' Fills the record from the row whose PK_ReuniaoEncarregadoEducacao equals keyID. Unlike
        ''' the parameterless constructor, it does not call MarkNew.
        ''' </summary>
        Public Sub New(keyID as Object)
            
            SetSQLProps
            InitSetDefaults
		    LoadByKey( keyID )
		End Sub
		 
		''' <summary>
		''' columnName is a database column name, such as the values held in Columns, and
		''' columnValue is the value that row must have.
		''' </summary>
		Public Sub New(columnName as String, columnValue as Object)
            
            SetSQLProps
            InitSetDefaults
		    LoadByParam(columnName, columnValue)
		End Sub
		
        ''' <summary>
        ''' Every constructor and the Schema property go through this method. It only delegates to
        ''' GetTableSchema, which does nothing once the schema has been built.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
			
		#Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' Lazy accessor: the first read builds the schema, so the XColumn properties and
	    ''' CreateQuery work before any instance has been created.
	    ''' </summary>
	    Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then 
                    SetSQLProps
                End If
                Return BaseSchema
            End Get
        End Property
		Private Shared Sub GetTableSchema()			
			' This guard means the column collection is built and registered with the provider
			' only once per table; later calls return without doing any work.
			If Not IsSchemaInitialized Then		
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("M_ReuniaoEncarregadoEducacao", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				' Columns are added in a fixed order, and the XColumn accessors below read them by
				' position: the key is 0 and Aplicacao is 12. Inserting a column in the middle
				' shifts every later index.
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkReuniaoEncarregadoEducacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPkReuniaoEncarregadoEducacao.ColumnName = "PK_ReuniaoEncarregadoEducacao"
				colvarPkReuniaoEncarregadoEducacao.DataType = DbType.Int32
				colvarPkReuniaoEncarregadoEducacao.MaxLength = 0
				' The database generates this key, which is why Insert never assigns
				' Pk_ReuniaoEncarregadoEducacao.
				colvarPkReuniaoEncarregadoEducacao.AutoIncrement = True
				colvarPkReuniaoEncarregadoEducacao.IsNullable = False
				colvarPkReuniaoEncarregadoEducacao.IsPrimaryKey = True
				colvarPkReuniaoEncarregadoEducacao.IsForeignKey = False
				colvarPkReuniaoEncarregadoEducacao.IsReadOnly = false
				
					schema.Columns.Add(colvarPkReuniaoEncarregadoEducacao)
				
				Dim colvarFkTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkTurma.ColumnName = "FK_Turma"
				colvarFkTurma.DataType = DbType.Int32
				colvarFkTurma.MaxLength = 0
				colvarFkTurma.AutoIncrement = False
				colvarFkTurma.IsNullable = True
				colvarFkTurma.IsPrimaryKey = False
				colvarFkTurma.IsForeignKey = False
				colvarFkTurma.IsReadOnly = false
				
					schema.Columns.Add(colvarFkTurma)
				
				Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarData.ColumnName = "Data"
				colvarData.DataType = DbType.DateTime
				colvarData.MaxLength = 0
				colvarData.AutoIncrement = False
				colvarData.IsNullable = True
				colvarData.IsPrimaryKey = False
				colvarData.IsForeignKey = False
				colvarData.IsReadOnly = false
				
					schema.Columns.Add(colvarData)
				
				Dim colvarFkSala As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkSala.ColumnName = "FK_Sala"
				colvarFkSala.DataType = DbType.Int32
				colvarFkSala.MaxLength = 0
				colvarFkSala.AutoIncrement = False
				colvarFkSala.IsNullable = True
				colvarFkSala.IsPrimaryKey = False
				colvarFkSala.IsForeignKey = False
				colvarFkSala.IsReadOnly = false
				
					schema.Columns.Add(colvarFkSala)
				
				Dim colvarObservacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarObservacao.ColumnName = "Observacao"
				colvarObservacao.DataType = DbType.AnsiString
				' Observacao is capped at 8000 characters. TextoAta below uses -1, the ADO.NET
				' size for an unbounded text column.
				colvarObservacao.MaxLength = 8000
				colvarObservacao.AutoIncrement = False
				colvarObservacao.IsNullable = True
				colvarObservacao.IsPrimaryKey = False
				colvarObservacao.IsForeignKey = False
				colvarObservacao.IsReadOnly = false
				
					schema.Columns.Add(colvarObservacao)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = false
				
					schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = false
				
					schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = false
				
					schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = false
				
					schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarEncerrada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarEncerrada.ColumnName = "Encerrada"
				colvarEncerrada.DataType = DbType.Boolean
				colvarEncerrada.MaxLength = 0
				colvarEncerrada.AutoIncrement = False
				colvarEncerrada.IsNullable = True
				colvarEncerrada.IsPrimaryKey = False
				colvarEncerrada.IsForeignKey = False
				colvarEncerrada.IsReadOnly = false
				
					schema.Columns.Add(colvarEncerrada)
				
				Dim colvarNumAta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarNumAta.ColumnName = "NumAta"
				colvarNumAta.DataType = DbType.Int32
				colvarNumAta.MaxLength = 0
				colvarNumAta.AutoIncrement = False
				colvarNumAta.IsNullable = True
				colvarNumAta.IsPrimaryKey = False
				colvarNumAta.IsForeignKey = False
				colvarNumAta.IsReadOnly = false
				
					schema.Columns.Add(colvarNumAta)
				
				Dim colvarTextoAta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTextoAta.ColumnName = "TextoAta"
				colvarTextoAta.DataType = DbType.AnsiString
				colvarTextoAta.MaxLength = -1
				colvarTextoAta.AutoIncrement = False
				colvarTextoAta.IsNullable = True
				colvarTextoAta.IsPrimaryKey = False
				colvarTextoAta.IsForeignKey = False
				colvarTextoAta.IsReadOnly = false
				
					schema.Columns.Add(colvarTextoAta)
				
				Dim colvarAplicacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAplicacao.ColumnName = "Aplicacao"
				colvarAplicacao.DataType = DbType.Int32
				colvarAplicacao.MaxLength = 0
				colvarAplicacao.AutoIncrement = False
				colvarAplicacao.IsNullable = True
				colvarAplicacao.IsPrimaryKey = False
				colvarAplicacao.IsForeignKey = False
				colvarAplicacao.IsReadOnly = false
				
					schema.Columns.Add(colvarAplicacao)
				
				' BaseSchema is set before the schema is registered, and from here on the Schema
				' property returns it without rebuilding.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_ReuniaoEncarregadoEducacao",schema)
			End If
		End Sub
		
		#End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' Reading Schema here forces initialisation, so a query on this table can be created
		''' without first constructing a record.
		''' </summary>
		public shared Function CreateQuery() As Query
			return New Query(Schema)
		End Function
		#End Region	
		
		#Region ".Properties"
		''' <summary>
		''' Read as a plain Integer, unlike the nullable columns, because the key column cannot be
		''' NULL.
		''' </summary>
		<XmlAttribute("Pk_ReuniaoEncarregadoEducacao")> _
		Public Property Pk_ReuniaoEncarregadoEducacao As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_ReuniaoEncarregadoEducacao)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_ReuniaoEncarregadoEducacao, value)
			End Set
		End Property
		
		
		<XmlAttribute("Fk_Turma")> _
		Public Property Fk_Turma As Integer
			Get
				' A NULL FK_Turma reads as 0, so use Fk_TurmaHasValue to tell NULL apart from a
				' stored 0.
				Return GetColumnValue(Of Integer?)(Columns.Fk_Turma).GetValueOrDefault
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Turma, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_TurmaHasValue As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.Fk_Turma) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				' False writes NULL. True fills in 0 only when the column is NULL and leaves any
				' existing value alone; for example, with FK_Turma = 7, setting True keeps 7.
				Dim currentVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
				If Not value Then
					SetColumnValue(Columns.Fk_Turma, Nothing)
				ElseIf value And currentVal is Nothing Then
					SetColumnValue(Columns.Fk_Turma, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Data")> _
		Public Property Data As DateTime
			Get
				' A NULL Data reads as 1 Jan 1900 rather than DateTime.MinValue; DataHasValue
				' tells that apart from a date actually stored.
				Return GetColumnValue(Of DateTime?)(Columns.Data).GetValueOrDefault(New Date(1900, 1, 1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.Data, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DataHasValue As Boolean
			Get
				Return Not GetColumnValue(Of DateTime?)(Columns.Data) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim currentVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data)
				If Not value Then
					SetColumnValue(Columns.Data, Nothing)
				ElseIf value And currentVal is Nothing Then
					' Switching DataHasValue on for a NULL column stores the same 1 Jan 1900 value
					' that the getter reports for NULL.
					SetColumnValue(Columns.Data, New Date(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_Sala")> _
		Public Property Fk_Sala As Integer
			Get
				' Same pattern as Fk_Turma: a NULL FK_Sala reads as 0, and Fk_SalaHasValue
				' separates that from a stored 0.
				Return GetColumnValue(Of Integer?)(Columns.Fk_Sala).GetValueOrDefault
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Sala, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_SalaHasValue As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.Fk_Sala) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim currentVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Sala)
				If Not value Then
					SetColumnValue(Columns.Fk_Sala, Nothing)
				ElseIf value And currentVal is Nothing Then
					SetColumnValue(Columns.Fk_Sala, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Observacao")> _
		Public Property Observacao As String
			Get
				Return GetColumnValue(Of String)(Columns.Observacao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Observacao, value)
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				' A NULL CreatedOn reads as 1 Jan 1900, the same value CreatedOnHasValue stores
				' when it is switched on.
				Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).GetValueOrDefault(New Date(1900, 1, 1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim currentVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And currentVal is Nothing Then
					SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				' A NULL ModifiedOn likewise reads as 1 Jan 1900; use ModifiedOnHasValue to detect
				' NULL.
				Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).GetValueOrDefault(New Date(1900, 1, 1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim currentVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And currentVal is Nothing Then
					SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		<XmlAttribute("Encerrada")> _
		Public Property Encerrada As Boolean
			Get
				' A NULL Encerrada reads as False; EncerradaHasValue tells that apart from a
				' stored False.
				Return GetColumnValue(Of Boolean?)(Columns.Encerrada).GetValueOrDefault
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Encerrada, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property EncerradaHasValue As Boolean
			Get
				Return Not GetColumnValue(Of Boolean?)(Columns.Encerrada) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim currentVal As Boolean? = GetColumnValue(Of Boolean?)(Columns.Encerrada)
				If Not value Then
					SetColumnValue(Columns.Encerrada, Nothing)
				ElseIf value And currentVal is Nothing Then
					' Switching EncerradaHasValue on for a NULL column stores False, which matches
					' the getter's default.
					SetColumnValue(Columns.Encerrada, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("NumAta")> _
		Public Property NumAta As Integer
			Get
				' A NULL NumAta reads as 0; NumAtaHasValue separates that from a stored 0.
				Return GetColumnValue(Of Integer?)(Columns.NumAta).GetValueOrDefault
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.NumAta, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumAtaHasValue As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.NumAta) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim currentVal As Integer? = GetColumnValue(Of Integer?)(Columns.NumAta)
				If Not value Then
					SetColumnValue(Columns.NumAta, Nothing)
				ElseIf value And currentVal is Nothing Then
					SetColumnValue(Columns.NumAta, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("TextoAta")> _
		Public Property TextoAta As String
			Get
				Return GetColumnValue(Of String)(Columns.TextoAta)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.TextoAta, value)
			End Set
		End Property
		
		<XmlAttribute("Aplicacao")> _
		Public Property Aplicacao As Integer
			Get
				' A NULL Aplicacao reads as 0; AplicacaoHasValue separates that from a stored 0.
				Return GetColumnValue(Of Integer?)(Columns.Aplicacao).GetValueOrDefault
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Aplicacao, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AplicacaoHasValue As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.Aplicacao) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim currentVal As Integer? = GetColumnValue(Of Integer?)(Columns.Aplicacao)
				If Not value Then
					SetColumnValue(Columns.Aplicacao, Nothing)
				ElseIf value And currentVal is Nothing Then
					SetColumnValue(Columns.Aplicacao, 0)
				End If
			End Set
		End Property
		
		#End Region
		
		
		#Region ".AddSingle Methods"
		
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varFk_Turma As Integer,varData As DateTime,varFk_Sala As Integer,varObservacao As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varEncerrada As Boolean,varNumAta As Integer,varTextoAta As String,varAplicacao As Integer)
			' The parameterless constructor marks the record new, so Save below inserts a row. The
			' key is left unset because the database generates it.
			Dim item As New ReuniaoEncarregadoEducacao()
			
				' The parameters are non-nullable value types, so through this method nullable
				' columns such as FK_Turma receive 0 or the given date, never NULL.
				item.Fk_Turma = varFk_Turma
				
				
				item.Data = varData
				
				
				item.Fk_Sala = varFk_Sala
				
				
				item.Observacao = varObservacao
				
				
				item.CreatedOn = varCreatedOn
				
				
				item.CreatedBy = varCreatedBy
				
				
				item.ModifiedOn = varModifiedOn
				
				
				item.ModifiedBy = varModifiedBy
				
				
				item.Encerrada = varEncerrada
				
				
				item.NumAta = varNumAta
				
				
				item.TextoAta = varTextoAta
				
				
				item.Aplicacao = varAplicacao
				
			' Outside an ASP.NET request there is no HttpContext, so the name comes from the
			' thread's principal; inside a request it comes from the request's user. That name is
			' passed to Save.
			If System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			Else
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_ReuniaoEncarregadoEducacao As Integer,varFk_Turma As Integer,varData As DateTime,varFk_Sala As Integer,varObservacao As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varEncerrada As Boolean,varNumAta As Integer,varTextoAta As String,varAplicacao As Integer)
			' The record is never loaded from the database and every column is assigned from the
			' parameters, so callers must pass current values for any column they do not mean to
			' change.
			Dim item As New ReuniaoEncarregadoEducacao()
			
				item.Pk_ReuniaoEncarregadoEducacao = varPk_ReuniaoEncarregadoEducacao
				
				item.Fk_Turma = varFk_Turma
				
				
				item.Data = varData
				
				
				item.Fk_Sala = varFk_Sala
				
				
				item.Observacao = varObservacao
				
				
				item.CreatedOn = varCreatedOn
				
				
				item.CreatedBy = varCreatedBy
				
				
				item.ModifiedOn = varModifiedOn
				
				
				item.ModifiedBy = varModifiedBy
				
				
				item.Encerrada = varEncerrada
				
				
				item.NumAta = varNumAta
				
				
				item.TextoAta = varTextoAta
				
				
				item.Aplicacao = varAplicacao
				
			' Clearing IsNew after the constructor's MarkNew makes Save update the row identified
			' by Pk_ReuniaoEncarregadoEducacao instead of inserting a new one.
			item.IsNew = false
			If System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			Else
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			End If
		End Sub
		
		#End Region
		
        
        #Region "Columns Struct"
        ''' <summary>
        ''' Positional lookup that depends on the add order in GetTableSchema; index 0 is the key
        ''' column.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ReuniaoEncarregadoEducacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_SalaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        Public Shared ReadOnly Property ObservacaoColumn() As TableSchema.TableColumn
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
        
        Public Shared ReadOnly Property EncerradaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
        Public Shared ReadOnly Property NumAtaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
        
        Public Shared ReadOnly Property TextoAtaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
        Public Shared ReadOnly Property AplicacaoColumn() As TableSchema.TableColumn
            Get
                ' Index 12 is the last column added. These indices must stay in step with the
                ' order in GetTableSchema.
                Return Schema.Columns(12)
            End Get
        End Property
        
        #End Region	

		#Region "Columns Struct"
		''' <summary>
		''' Database column names used as keys by every property getter and setter. They keep the
		''' schema's casing, such as the PK_ and FK_ prefixes, while the property names use Pk_ and
		''' Fk_.
		''' </summary>
		Public Structure Columns
			
			 Public x As Integer
			 
			 Public Shared Pk_ReuniaoEncarregadoEducacao As String = "PK_ReuniaoEncarregadoEducacao"
			 Public Shared Fk_Turma As String = "FK_Turma"
			 Public Shared Data As String = "Data"
			 Public Shared Fk_Sala As String = "FK_Sala"
			 Public Shared Observacao As String = "Observacao"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			 Public Shared Encerrada As String = "Encerrada"
			 Public Shared NumAta As String = "NumAta"
			 Public Shared TextoAta As String = "TextoAta"
			 Public Shared Aplicacao As String = "Aplicacao"
			 
		End Structure
		#End Region	
    End Class
End Namespace
