' Maps one row of the B_BlocosTempos table onto a SubSonic ActiveRecord whose nine columns are
' described once in a shared schema and read or written through typed properties. Every
' constructor first builds or reuses that schema, then either marks the record new or loads it by
' key or by a column value. Nullable integer and date columns come in pairs: the value property
' hides null behind 0 or 1 January 1900, and the matching HasValue property tells the two apart or
' clears the column. Shared Insert and Update methods fill a fresh record from their arguments and
' save it under the current user's name.
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' This is an ActiveRecord class which wraps the B_BlocosTempos table.
	''' </summary>
	<Serializable()> _
	Public Class BlocosTempo
		Inherits ActiveRecord(Of BlocosTempo)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved record with the defaults from SetDefaults; SetSQLProps runs first so
		''' the shared schema is in place before any column is touched.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is False, no defaults are set at all, unlike the parameterless
		''' constructor; when True, ForceDefaults is used instead of SetDefaults. The record is
		''' marked new either way.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Builds the schema and applies defaults, then loads the row whose primary key matches
		''' keyID; MarkNew is not called on this path.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Same as the key constructor, but loads by matching columnName against columnValue; the
		''' names in the Columns structure are the column names this class itself uses.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Only forwards to GetTableSchema; after the first call, each later call from a
		''' constructor costs just the IsSchemaInitialized check.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema on first access, so shared members such as CreateQuery and the typed
		''' column properties work even before any instance exists.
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
		''' Runs its body only while IsSchemaInitialized is false: it describes each column, stores
		''' the table in BaseSchema and registers it with the SubSonicProviderEnsinoBasico provider
		''' under the table name. The order of the Add calls matters, because the typed column
		''' properties read the columns back by position 0 to 8.
		''' </summary>
		Private Shared Sub GetTableSchema() 
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("B_BlocosTempos", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkBlocosTempos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPkBlocosTempos.ColumnName = "PK_BlocosTempos"
				colvarPkBlocosTempos.DataType = DbType.Int32
				colvarPkBlocosTempos.MaxLength = 0
				' Identity key: the database assigns the value on insert, and it is the only
				' column declared non-nullable.
				colvarPkBlocosTempos.AutoIncrement = True
				colvarPkBlocosTempos.IsNullable = False
				colvarPkBlocosTempos.IsPrimaryKey = True
				colvarPkBlocosTempos.IsForeignKey = False
				colvarPkBlocosTempos.IsReadOnly = False
				schema.Columns.Add(colvarPkBlocosTempos)
				
				Dim colvarFkBlocos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkBlocos.ColumnName = "FK_Blocos"
				colvarFkBlocos.DataType = DbType.Int32
				colvarFkBlocos.MaxLength = 0
				colvarFkBlocos.AutoIncrement = False
				colvarFkBlocos.IsNullable = True
				colvarFkBlocos.IsPrimaryKey = False
				colvarFkBlocos.IsForeignKey = False
				colvarFkBlocos.IsReadOnly = False
				schema.Columns.Add(colvarFkBlocos)
				
				Dim colvarDiaDoAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDiaDoAno.ColumnName = "DiaDoAno"
				colvarDiaDoAno.DataType = DbType.DateTime
				colvarDiaDoAno.MaxLength = 0
				colvarDiaDoAno.AutoIncrement = False
				colvarDiaDoAno.IsNullable = True
				colvarDiaDoAno.IsPrimaryKey = False
				colvarDiaDoAno.IsForeignKey = False
				colvarDiaDoAno.IsReadOnly = False
				schema.Columns.Add(colvarDiaDoAno)
				
				Dim colvarHoraInicio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarHoraInicio.ColumnName = "HoraInicio"
				' Stored as ANSI text of at most 5 characters; HoraFim below has the same limit.
				colvarHoraInicio.DataType = DbType.AnsiString
				colvarHoraInicio.MaxLength = 5
				colvarHoraInicio.AutoIncrement = False
				colvarHoraInicio.IsNullable = True
				colvarHoraInicio.IsPrimaryKey = False
				colvarHoraInicio.IsForeignKey = False
				colvarHoraInicio.IsReadOnly = False
				schema.Columns.Add(colvarHoraInicio)
				
				Dim colvarHoraFim As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarHoraFim.ColumnName = "HoraFim"
				colvarHoraFim.DataType = DbType.AnsiString
				colvarHoraFim.MaxLength = 5
				colvarHoraFim.AutoIncrement = False
				colvarHoraFim.IsNullable = True
				colvarHoraFim.IsPrimaryKey = False
				colvarHoraFim.IsForeignKey = False
				colvarHoraFim.IsReadOnly = False
				schema.Columns.Add(colvarHoraFim)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarFkSala As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkSala.ColumnName = "FK_Sala"
				colvarFkSala.DataType = DbType.Int32
				colvarFkSala.MaxLength = 0
				colvarFkSala.AutoIncrement = False
				colvarFkSala.IsNullable = True
				colvarFkSala.IsPrimaryKey = False
				colvarFkSala.IsForeignKey = False
				colvarFkSala.IsReadOnly = False
				schema.Columns.Add(colvarFkSala)
				
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("B_BlocosTempos",schema)
			End If
		End Sub
		
		''' <summary>
		''' Returns a SubSonic Query bound to this table, going through the Schema property so the
		''' schema is built first if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' The primary key has no null case, so unlike the other integer columns it has no HasValue
		''' companion.
		''' </summary>
		<XmlAttribute("Pk_BlocosTempos")> _
		Public Property Pk_BlocosTempos() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_BlocosTempos)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_BlocosTempos, value)
			End Set
		End Property
		
		''' <summary>
		''' Reading a null FK_Blocos yields 0, which looks the same as a stored 0; check
		''' Fk_BlocosHasValue to tell them apart. The setter always stores a non-null value.
		''' </summary>
		<XmlAttribute("Fk_Blocos")> _
		Public Property Fk_Blocos() As Integer
			Get
				Dim varFk_Blocos as Nullable(Of Integer)= GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Blocos)
				If varFk_Blocos IsNot Nothing Then
					Return varFk_Blocos.Value
				Else
					Return 0
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Blocos, value)
			End Set
		End Property
		
		''' <summary>
		''' The getter reports whether FK_Blocos is non-null. Setting False clears it to null;
		''' setting True stores 0 only if it is currently null and leaves an existing value alone,
		''' so a stored 7 stays 7.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_BlocosHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Blocos) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)	
				Dim varFk_Blocos As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Blocos)
				If Not value Then
					SetColumnValue(Columns.Fk_Blocos, CType(Nothing,Nullable(Of Integer)))
				ElseIf value And varFk_Blocos Is Nothing Then
					SetColumnValue(Columns.Fk_Blocos, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' A null DiaDoAno reads as 1 January 1900; use DiaDoAnoHasValue to detect null rather than
		''' comparing against that date.
		''' </summary>
		<XmlAttribute("DiaDoAno")> _
		Public Property DiaDoAno() As DateTime
			Get
				Dim varDiaDoAno as Nullable(Of DateTime)= GetColumnValue(Of Nullable(Of DateTime))(Columns.DiaDoAno)
				If varDiaDoAno IsNot Nothing Then
					Return varDiaDoAno.Value
				Else
					Return new DateTime(1900,1,1)
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DiaDoAno, value)
			End Set
		End Property
		
		''' <summary>
		''' Same pattern as Fk_BlocosHasValue, with 1 January 1900 as the placeholder written when
		''' True is set on a null column.
		''' </summary>
		<XmlIgnore()> _
		Public Property DiaDoAnoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.DiaDoAno) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)	
				Dim varDiaDoAno As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DiaDoAno)
				If Not value Then
					SetColumnValue(Columns.DiaDoAno, CType(Nothing,Nullable(Of DateTime)))
				ElseIf value And varDiaDoAno Is Nothing Then
					SetColumnValue(Columns.DiaDoAno, new DateTime(1900,1,1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' Plain pass-through: a null column reads as Nothing, since String needs no placeholder.
		''' </summary>
		<XmlAttribute("HoraInicio")> _
		Public Property HoraInicio() As String
			Get
				Return GetColumnValue(Of String)(Columns.HoraInicio)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.HoraInicio, value)
			End Set
		End Property
		
		<XmlAttribute("HoraFim")> _
		Public Property HoraFim() As String
			Get
				Return GetColumnValue(Of String)(Columns.HoraFim)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.HoraFim, value)
			End Set
		End Property
		
		''' <summary>
		''' The shared Update method also overwrites this column with whatever the caller passes.
		''' </summary>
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
		''' Same null-to-1900 mapping as DiaDoAno, paired with ModifiedOnHasValue.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim varModifiedOn as Nullable(Of DateTime)= GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If varModifiedOn IsNot Nothing Then
					Return varModifiedOn.Value
				Else
					Return new DateTime(1900,1,1)
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' False clears ModifiedOn; True writes 1 January 1900 only when the column is currently
		''' null.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)	
				Dim varModifiedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, CType(Nothing,Nullable(Of DateTime)))
				ElseIf value And varModifiedOn Is Nothing Then
					SetColumnValue(Columns.ModifiedOn, new DateTime(1900,1,1))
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
		''' A null FK_Sala reads as 0; pair it with Fk_SalaHasValue to tell null from a stored 0.
		''' </summary>
		<XmlAttribute("Fk_Sala")> _
		Public Property Fk_Sala() As Integer
			Get
				Dim varFk_Sala as Nullable(Of Integer)= GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Sala)
				If varFk_Sala IsNot Nothing Then
					Return varFk_Sala.Value
				Else
					Return 0
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Sala, value)
			End Set
		End Property
		
		''' <summary>
		''' False clears FK_Sala; True writes 0 only when the column is currently null.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_SalaHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Sala) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)	
				Dim varFk_Sala As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Sala)
				If Not value Then
					SetColumnValue(Columns.Fk_Sala, CType(Nothing,Nullable(Of Integer)))
				ElseIf value And varFk_Sala Is Nothing Then
					SetColumnValue(Columns.Fk_Sala, 0)
				End If
			End Set
		End Property
		
		#End Region
		
		
		
		#Region "Typed Columns"
		
		
		''' <summary>
		''' Index 0 matches the first column added in GetTableSchema; reordering those Add calls
		''' would make this and the following accessors return the wrong column.
		''' </summary>
		Public Shared ReadOnly Property Pk_BlocosTemposColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property Fk_BlocosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property DiaDoAnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property HoraFimColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		
		
		''' <summary>
		''' Index 8 is the last column added, FK_Sala.
		''' </summary>
		Public Shared ReadOnly Property Fk_SalaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		#End Region
		
		
		#Region "ColumnNames"
		''' <summary>
		''' Holds the database column names used as keys by GetColumnValue and SetColumnValue; the
		''' values keep the database spelling, such as PK_ and FK_ in capitals, rather than the
		''' property spelling.
		''' </summary>
		Public Structure Columns
			
			''' <summary>
			''' Visual Basic requires a Structure to declare at least one instance field or event,
			''' so this field lets a structure made only of shared fields compile.
			''' </summary>
			Dim x as integer
			Public Shared Pk_BlocosTempos As String = "PK_BlocosTempos"
			Public Shared Fk_Blocos As String = "FK_Blocos"
			Public Shared DiaDoAno As String = "DiaDoAno"
			Public Shared HoraInicio As String = "HoraInicio"
			Public Shared HoraFim As String = "HoraFim"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared Fk_Sala As String = "FK_Sala"
		End Structure
		
		#End Region
		
		#Region "Shared Query Methods"
		
		''' <summary>
		''' Builds a new record from the arguments and saves it as an insert; the key is not passed
		''' because the database generates it. The nullable columns always receive a value here, so
		''' none of them can be inserted as null through this method.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Blocos As Integer,ByVal varDiaDoAno As DateTime,ByVal varHoraInicio As String,ByVal varHoraFim As String,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varFk_Sala As Integer)
			Dim item As New BlocosTempo()
			
			item.Fk_Blocos = varFk_Blocos
			
			item.DiaDoAno = varDiaDoAno
			
			item.HoraInicio = varHoraInicio
			
			item.HoraFim = varHoraFim
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.Fk_Sala = varFk_Sala
			
			' Uses the web request's user name when a current ASP.NET request exists, otherwise
			' the thread principal's name, and passes it to Save.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Writes every column of the row with key varPk_BlocosTempos without loading it first, so
		''' any column the caller does not mean to change must still be passed with its current
		''' value.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_BlocosTempos As Integer,ByVal varFk_Blocos As Integer,ByVal varDiaDoAno As DateTime,ByVal varHoraInicio As String,ByVal varHoraFim As String,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varFk_Sala As Integer)
			Dim item As New BlocosTempo()
			
				item.Pk_BlocosTempos = varPk_BlocosTempos
				
				item.Fk_Blocos = varFk_Blocos
				
				item.DiaDoAno = varDiaDoAno
				
				item.HoraInicio = varHoraInicio
				
				item.HoraFim = varHoraFim
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.Fk_Sala = varFk_Sala
				
			' Clearing IsNew makes Save update the row with the given key rather than insert a new
			' one.
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		
	End Class
	
End Namespace
