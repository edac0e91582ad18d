' Wraps the D_TabelaAvaliacaoAlineas table of the SubSonicProviderEnsinoBasico provider as one
' active record per row. Every constructor first makes sure the shared table schema is built and
' registered with the provider, then either starts a new record or loads a row by key or by a
' column value. The typed properties read and write row values through GetColumnValue and
' SetColumnValue, using the column names held in the Columns structure. Nullable columns also get
' a HasValue property, because their main property turns a database null into 0, False or a fixed
' 1900-01-01 value. The shared Insert and Update methods fill a fresh record and save it under the
' current web user's name, or under the thread principal's name outside a web request.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' This is an ActiveRecord class which wraps the D_TabelaAvaliacaoAlineas table.
	''' </summary>
	<Serializable> _
	Public Class TabelaAvaliacaoAlinea
        Inherits ActiveRecord(Of TabelaAvaliacaoAlinea)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds the schema if needed and applies the table defaults through SetDefaults. It then
		''' marks the record new, which is the state Update clears so that Save writes to an
		''' existing row instead.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is True, ForceDefaults is used in place of SetDefaults. When it
		''' is False, no defaults are applied at all, so every column starts empty.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
            If useDatabaseDefaults Then ForceDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Keeps the default-setting step in one place for the constructors that call it.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Defaults are applied before LoadByKey, so the values of a found row overwrite them;
		''' keyID is matched against PK_TabelaAvaliacaoAlinea.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by any column; columnName should be one of the database names held in Columns,
		''' such as "FK_Escola".
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
            LoadByParam(columnName, columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor calls this first, so the shared schema exists before any column value
		''' is read or written.
		''' </summary>
		Protected Shared Sub SetSQLProps()
  		    GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema on first access, so shared callers such as CreateQuery and the column
		''' accessors work even before any instance has been constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
		Get
            If BaseSchema Is Nothing Then SetSQLProps()
			Return BaseSchema
		End Get
		End Property
		
        ''' <summary>
        ''' The IsSchemaInitialized guard means the table definition is built and registered once
        ''' and then shared by all instances. The order of the Columns.Add calls below fixes the
        ''' indices used by the column accessors at the end of the class.
        ''' </summary>
        Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As New TableSchema.Table("D_TabelaAvaliacaoAlineas", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkTabelaAvaliacaoAlinea As New TableSchema.TableColumn(schema)
				' The key is a non-nullable, auto-incremented Int32, so the database assigns it;
				' Insert therefore never sets it. MaxLength stays 0 for non-string types.
				colvarPkTabelaAvaliacaoAlinea.ColumnName = "PK_TabelaAvaliacaoAlinea"
				colvarPkTabelaAvaliacaoAlinea.DataType = DbType.Int32
				colvarPkTabelaAvaliacaoAlinea.MaxLength = 0
				colvarPkTabelaAvaliacaoAlinea.AutoIncrement = True
				colvarPkTabelaAvaliacaoAlinea.IsNullable = False
				colvarPkTabelaAvaliacaoAlinea.IsPrimaryKey = True
				colvarPkTabelaAvaliacaoAlinea.IsForeignKey = False
				colvarPkTabelaAvaliacaoAlinea.IsReadOnly = False
				
				schema.Columns.Add(colvarPkTabelaAvaliacaoAlinea)
				
				Dim colvarValor As New TableSchema.TableColumn(schema)
				colvarValor.ColumnName = "Valor"
				' Valor is a nullable ANSI string of up to 50 characters.
				colvarValor.DataType = DbType.AnsiString
				colvarValor.MaxLength = 50
				colvarValor.AutoIncrement = False
				colvarValor.IsNullable = True
				colvarValor.IsPrimaryKey = False
				colvarValor.IsForeignKey = False
				colvarValor.IsReadOnly = False
				
				schema.Columns.Add(colvarValor)
				
				Dim colvarDescricao As New TableSchema.TableColumn(schema)
				colvarDescricao.ColumnName = "Descricao"
				colvarDescricao.DataType = DbType.AnsiString
				' Descricao allows up to 8000 ANSI characters and may be null.
				colvarDescricao.MaxLength = 8000
				colvarDescricao.AutoIncrement = False
				colvarDescricao.IsNullable = True
				colvarDescricao.IsPrimaryKey = False
				colvarDescricao.IsForeignKey = False
				colvarDescricao.IsReadOnly = False
				
				schema.Columns.Add(colvarDescricao)
				
				Dim colvarFkNivelEnsino As New TableSchema.TableColumn(schema)
				colvarFkNivelEnsino.ColumnName = "FK_NivelEnsino"
				colvarFkNivelEnsino.DataType = DbType.Int32
				colvarFkNivelEnsino.MaxLength = 0
				colvarFkNivelEnsino.AutoIncrement = False
				colvarFkNivelEnsino.IsNullable = True
				colvarFkNivelEnsino.IsPrimaryKey = False
				' IsForeignKey stays False here, as it does for FK_Escola, so the schema records
				' no relation for this column.
				colvarFkNivelEnsino.IsForeignKey = False
				colvarFkNivelEnsino.IsReadOnly = False
				
				schema.Columns.Add(colvarFkNivelEnsino)
				
				Dim colvarFkEscola As New TableSchema.TableColumn(schema)
				colvarFkEscola.ColumnName = "FK_Escola"
				colvarFkEscola.DataType = DbType.Int32
				colvarFkEscola.MaxLength = 0
				colvarFkEscola.AutoIncrement = False
				colvarFkEscola.IsNullable = True
				colvarFkEscola.IsPrimaryKey = False
				colvarFkEscola.IsForeignKey = False
				colvarFkEscola.IsReadOnly = False
				
				schema.Columns.Add(colvarFkEscola)
				
				Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				' CreatedOn is nullable in the table; the CreatedOn property maps a null to New
				' DateTime(1900, 1, 1).
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				
				schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				
				schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				
				schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
				schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarAnoLectivoAlinea As New TableSchema.TableColumn(schema)
				' AnoLectivoAlinea is a nullable Int32, read as 0 when null.
				colvarAnoLectivoAlinea.ColumnName = "AnoLectivoAlinea"
				colvarAnoLectivoAlinea.DataType = DbType.Int32
				colvarAnoLectivoAlinea.MaxLength = 0
				colvarAnoLectivoAlinea.AutoIncrement = False
				colvarAnoLectivoAlinea.IsNullable = True
				colvarAnoLectivoAlinea.IsPrimaryKey = False
				colvarAnoLectivoAlinea.IsForeignKey = False
				colvarAnoLectivoAlinea.IsReadOnly = False
				
				schema.Columns.Add(colvarAnoLectivoAlinea)
				
				Dim colvarActiva As New TableSchema.TableColumn(schema)
				colvarActiva.ColumnName = "Activa"
				' Activa is a nullable Boolean, so the table can hold True, False or null, while
				' the Activa property alone can show only two of these states.
				colvarActiva.DataType = DbType.Boolean
				colvarActiva.MaxLength = 0
				colvarActiva.AutoIncrement = False
				colvarActiva.IsNullable = True
				colvarActiva.IsPrimaryKey = False
				colvarActiva.IsForeignKey = False
				colvarActiva.IsReadOnly = False
				
				schema.Columns.Add(colvarActiva)
				
				
				
				' Storing the schema in BaseSchema lets the Schema property return it without
				' rebuilding it.
				BaseSchema = schema
				' Add this schema to the provider.
				' This is needed to help with various issues
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_TabelaAvaliacaoAlineas", schema)
			End If
		End Sub
		
		''' <summary>
		''' Reading Schema here, rather than BaseSchema, guarantees the table definition exists
		''' before the query is built.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' Update sets this key so that Save targets the existing row with that key.
		''' </summary>
		<XmlAttribute("Pk_TabelaAvaliacaoAlinea")> _
		Public Property Pk_TabelaAvaliacaoAlinea As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_TabelaAvaliacaoAlinea)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_TabelaAvaliacaoAlinea, value)
			End Set
		End Property
		
		<XmlAttribute("Valor")> _
		Public Property Valor As String
			Get
				' String columns are read directly, so a database null comes back as Nothing.
				Return GetColumnValue(Of String)(Columns.Valor)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Valor, value)
			End Set
		End Property
		
		<XmlAttribute("Descricao")> _
		Public Property Descricao As String
			Get
				Return GetColumnValue(Of String)(Columns.Descricao)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Descricao, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_NivelEnsino")> _
		Public Property Fk_NivelEnsino As Integer
			Get
				' Reading as Integer? means a null column produces Nothing instead of failing the
				' conversion, and If then turns it into 0. For example, null gives 0 and 7 gives
				' 7, so a stored 0 and a null look the same here; use Fk_NivelEnsinoHasValue to
				' tell them apart.
				Dim result = GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino)
				Return If(result, CType(Nothing, Integer))
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_NivelEnsino, value)
			End Set
		End Property

		''' <summary>
		''' XmlIgnore keeps this flag out of serialization. Its getter is True only when the column
		''' holds a value.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_NivelEnsinoHasValue As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino) IsNot Nothing
			End Get
			Set(value As Boolean)
				' The setter reads the current value before changing it. False always writes null.
				' True writes 0 only when the column is null; for example, a column holding 5
				' stays 5.
				Dim valueIsNull As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino)
				If Not value Then
					SetColumnValue(Columns.Fk_NivelEnsino, Nothing)
				Else If value And Not valueIsNull.HasValue Then
					SetColumnValue(Columns.Fk_NivelEnsino, CType(Nothing, Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_Escola")> _
		Public Property Fk_Escola As Integer
			Get
				' Uses the same null-to-0 mapping as Fk_NivelEnsino.
				Dim result = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
				Return If(result, CType(Nothing, Integer))
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_Escola, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_EscolaHasValue As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_Escola) IsNot Nothing
			End Get
			Set(value As Boolean)
				' Same rule as Fk_NivelEnsinoHasValue: False clears to null, and True fills a null
				' with 0 but leaves an existing value alone.
				Dim valueIsNull As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
				If Not value Then
					SetColumnValue(Columns.Fk_Escola, Nothing)
				Else If value And Not valueIsNull.HasValue Then
					SetColumnValue(Columns.Fk_Escola, CType(Nothing, Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As Date
			Get
				Dim result = GetColumnValue(Of Date?)(Columns.CreatedOn)
				' A null CreatedOn reads as New DateTime(1900, 1, 1), so that value cannot be told
				' apart from null without CreatedOnHasValue.
				Return If(result, CType(New DateTime(1900, 1, 1), Date))
			End Get
			Set(value As Date)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of Date?)(Columns.CreatedOn) IsNot Nothing
			End Get
			Set(value As Boolean)
				Dim valueIsNull As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				Else If value And Not valueIsNull.HasValue Then
					' Setting True on a null CreatedOn stores the same 1900-01-01 fallback value
					' that the getter returns.
					SetColumnValue(Columns.CreatedOn, CType(New DateTime(1900, 1, 1), Date))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As Date
			Get
				' A null ModifiedOn reads as 1900-01-01, as with CreatedOn.
				Dim result = GetColumnValue(Of Date?)(Columns.ModifiedOn)
				Return If(result, CType(New DateTime(1900, 1, 1), Date))
			End Get
			Set(value As Date)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of Date?)(Columns.ModifiedOn) IsNot Nothing
			End Get
			Set(value As Boolean)
				Dim valueIsNull As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				Else If value And Not valueIsNull.HasValue Then
					' True on a null ModifiedOn stores 1900-01-01; False always writes null.
					SetColumnValue(Columns.ModifiedOn, CType(New DateTime(1900, 1, 1), Date))
				End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		<XmlAttribute("AnoLectivoAlinea")> _
		Public Property AnoLectivoAlinea As Integer
			Get
				' A null AnoLectivoAlinea reads as 0.
				Dim result = GetColumnValue(Of Integer?)(Columns.AnoLectivoAlinea)
				Return If(result, CType(Nothing, Integer))
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.AnoLectivoAlinea, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property AnoLectivoAlineaHasValue As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.AnoLectivoAlinea) IsNot Nothing
			End Get
			Set(value As Boolean)
				Dim valueIsNull As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivoAlinea)
				If Not value Then
					SetColumnValue(Columns.AnoLectivoAlinea, Nothing)
				Else If value And Not valueIsNull.HasValue Then
					SetColumnValue(Columns.AnoLectivoAlinea, CType(Nothing, Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("Activa")> _
		Public Property Activa As Boolean
			Get
				' A null Activa reads as False, the same as a stored False.
				Dim result = GetColumnValue(Of Boolean?)(Columns.Activa)
				Return If(result, CType(Nothing, Boolean))
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.Activa, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ActivaHasValue As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.Activa) IsNot Nothing
			End Get
			Set(value As Boolean)
				Dim valueIsNull As Boolean? = GetColumnValue(Of Boolean?)(Columns.Activa)
				If Not value Then
					SetColumnValue(Columns.Activa, Nothing)
				Else If value And Not valueIsNull.HasValue Then
					' Setting True on a null Activa stores False, so the column becomes non-null
					' without becoming True.
					SetColumnValue(Columns.Activa, CType(Nothing, Boolean))
				End If
			End Set
		End Property
		
		#End Region
		
		#Region "ForeignKey Properties"
		
		#End Region
		
		#Region "Active Record Customization"
		
		#End Region
		
		#Region "Typed Columns"
		
		
		#End Region
		
        #Region "Columns Struct"
		''' <summary>
		''' The shared strings hold the exact database column names used by the property getters and
		''' setters. The member names differ in case from some of them, such as
		''' Pk_TabelaAvaliacaoAlinea, which holds "PK_TabelaAvaliacaoAlinea".
		''' </summary>
		Public Structure Columns
			Dim x As Integer
		 Public Shared Pk_TabelaAvaliacaoAlinea As String = "PK_TabelaAvaliacaoAlinea"
			 Public Shared Valor As String = "Valor"
			 Public Shared Descricao As String = "Descricao"
			 Public Shared Fk_NivelEnsino As String = "FK_NivelEnsino"
			 Public Shared Fk_Escola As String = "FK_Escola"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			 Public Shared AnoLectivoAlinea As String = "AnoLectivoAlinea"
			 Public Shared Activa As String = "Activa"
	End Structure
		#End Region
		
        #Region "Shared Insert Methods"
			
			''' <summary>
			''' Builds a new record, sets every column except the auto-incremented key, and saves
			''' it. Because the parameters are not nullable, every column is written with a value;
			''' for example, passing 0 for varFk_Escola stores 0, not null. The generated key is not
			''' returned.
			''' </summary>
			Public Shared Sub Insert(ByVal varValor As String,ByVal varDescricao As String,ByVal varFk_NivelEnsino As Integer,ByVal varFk_Escola As Integer,ByVal varCreatedOn As Date,ByVal varCreatedBy As String,ByVal varModifiedOn As Date,ByVal varModifiedBy As String,ByVal varAnoLectivoAlinea As Integer,ByVal varActiva As Boolean)
				Dim item As New TabelaAvaliacaoAlinea()
				
				item.Valor = varValor
				
				item.Descricao = varDescricao
				
				item.Fk_NivelEnsino = varFk_NivelEnsino
				
				item.Fk_Escola = varFk_Escola
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.AnoLectivoAlinea = varAnoLectivoAlinea
				
				item.Activa = varActiva
				
				' Save receives the name of the current request's user under ASP.NET, or the
				' thread principal's name when there is no HttpContext.
				If HttpContext.Current IsNot Nothing then 
					item.Save(HttpContext.Current.User.Identity.Name)
				Else
					item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
				End If	
			End Sub
        #End Region
	
        #Region "Shared Update Methods"
			
			''' <summary>
			''' Builds a record without loading the existing row, so every column, including
			''' CreatedOn and CreatedBy, is overwritten with the values passed in. The row is chosen
			''' by varPk_TabelaAvaliacaoAlinea.
			''' </summary>
			Public Shared Sub Update(ByVal varPk_TabelaAvaliacaoAlinea As Integer,ByVal varValor As String,ByVal varDescricao As String,ByVal varFk_NivelEnsino As Integer,ByVal varFk_Escola As Integer,ByVal varCreatedOn As Date,ByVal varCreatedBy As String,ByVal varModifiedOn As Date,ByVal varModifiedBy As String,ByVal varAnoLectivoAlinea As Integer,ByVal varActiva As Boolean)
				Dim item As New TabelaAvaliacaoAlinea()
				
				item.Pk_TabelaAvaliacaoAlinea = varPk_TabelaAvaliacaoAlinea
				
				item.Valor = varValor
				
				item.Descricao = varDescricao
				
				item.Fk_NivelEnsino = varFk_NivelEnsino
				
				item.Fk_Escola = varFk_Escola
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.AnoLectivoAlinea = varAnoLectivoAlinea
				
				item.Activa = varActiva
				
				' Clearing IsNew must happen before Save, because the constructor marked the
				' record new and Save would otherwise insert a new row instead of updating this
				' key.
				item.IsNew = false
				
				If HttpContext.Current IsNot Nothing then 
					item.Save(HttpContext.Current.User.Identity.Name)
				Else
					item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
				End If	
			End Sub
        #End Region
	
	#Region "Columns Struct"
	''' <summary>
	''' Each accessor indexes Schema.Columns by position, in the order of the Columns.Add calls in
	''' GetTableSchema: 0 is the key and 10 is Activa. Reordering those calls would make these
	''' accessors return the wrong columns.
	''' </summary>
	Public Shared ReadOnly Property Pk_TabelaAvaliacaoAlineaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_NivelEnsinoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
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
	
	Public Shared ReadOnly Property AnoLectivoAlineaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	
	Public Shared ReadOnly Property ActivaColumn() As TableSchema.TableColumn
		Get
			' Index 10 is the last column added, Activa.
			Return Schema.Columns(10)
		End Get
	End Property
	
	#End Region	

End Class
End Namespace
