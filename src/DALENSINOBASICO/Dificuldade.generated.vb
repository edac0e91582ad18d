' Maps one row of the CA_DiasTemposLectivos table, reached through the
' SubSonicProviderEnsinoBasico provider, onto an ActiveRecord object. The first construction or
' Schema access builds the table schema once and registers it with the provider. After that, every
' property reads and writes column values by the names held in Columns. Nullable date and integer
' columns appear as plain values that fall back to 1900-01-01 or 0, each with a companion HasValue
' flag. The shared Insert and Update helpers fill a fresh instance from their arguments and save
' it under the current web or thread user name, and the indexed column accessors depend on the
' order in which the schema adds its columns.
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
#Region " DiasTemposLectivo Class "
<Serializable> _
Public Class DiasTemposLectivo
	Inherits ActiveRecord(Of DiasTemposLectivo)
	#Region " Constructors "

		''' <summary>
		''' The schema is built before defaults are applied, and MarkNew flags the record so a later
		''' Save treats it as an insert.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this one never calls SetDefaults. With True the
		''' record takes ForceDefaults instead, and with False it gets neither before being marked
		''' new.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			SetSQLProps()
			if(useDatabaseDefaults)then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
	
		''' <summary>
		''' Loads the row whose primary key equals keyID; defaults are applied before the load runs.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
	
		''' <summary>
		''' Loads by matching columnName against columnValue, so columnName should be a database
		''' column name such as those held in Columns.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
        ''' <summary>
        ''' Every constructor calls this before touching column values. It only forwards to
        ''' GetTableSchema, whose guard makes repeated calls do nothing.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
#End Region

	#Region " Schema and Query Accessor	"

        ''' <summary>
        ''' Builds the schema on demand when no instance has been constructed yet, so shared callers
        ''' such as CreateQuery and the indexed column accessors work without creating a record.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		Private Shared Sub GetTableSchema()
			' The guard keeps the schema from being built and registered with the provider more
			' than once.
			If(Not IsSchemaInitialized)Then
				'Schema declaration
				Dim tableSchema As New TableSchema.Table("CA_DiasTemposLectivos", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				tableSchema.Columns = New TableSchema.TableColumnCollection()
				tableSchema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkDiasTemposLectivos As New TableSchema.TableColumn(tableSchema)
				' Columns are added in a fixed order, from Pk_DiasTemposLectivos at index 0 to
				' FK_Turma at index 11. The ...Column accessors read by these indexes, so
				' inserting or reordering an Add call shifts what each accessor returns.
				colvarPkDiasTemposLectivos.ColumnName = "Pk_DiasTemposLectivos"
				colvarPkDiasTemposLectivos.DataType = DbType.Int32
				colvarPkDiasTemposLectivos.MaxLength = 0
				' The database assigns this auto-increment key. Insert never sets it, while Update
				' must supply it to pick the row.
				colvarPkDiasTemposLectivos.AutoIncrement = true
				colvarPkDiasTemposLectivos.IsNullable = false
				colvarPkDiasTemposLectivos.IsPrimaryKey = true
				colvarPkDiasTemposLectivos.IsForeignKey = false
				colvarPkDiasTemposLectivos.IsReadOnly = false
				
				tableSchema.Columns.Add(colvarPkDiasTemposLectivos)
				
				Dim colvarFkTempoLectivo As New TableSchema.TableColumn(tableSchema)
				colvarFkTempoLectivo.ColumnName = "Fk_TempoLectivo"
				colvarFkTempoLectivo.DataType = DbType.String
				' Despite its Fk_ prefix, this column holds a string of at most 10 characters and
				' is not flagged as a foreign key.
				colvarFkTempoLectivo.MaxLength = 10
				colvarFkTempoLectivo.AutoIncrement = false
				colvarFkTempoLectivo.IsNullable = false
				colvarFkTempoLectivo.IsPrimaryKey = false
				colvarFkTempoLectivo.IsForeignKey = false
				colvarFkTempoLectivo.IsReadOnly = false
				
				tableSchema.Columns.Add(colvarFkTempoLectivo)
				
				Dim colvarDiaDoAno As New TableSchema.TableColumn(tableSchema)
				colvarDiaDoAno.ColumnName = "DiaDoAno"
				colvarDiaDoAno.DataType = DbType.AnsiString
				colvarDiaDoAno.MaxLength = 50
				colvarDiaDoAno.AutoIncrement = false
				colvarDiaDoAno.IsNullable = false
				colvarDiaDoAno.IsPrimaryKey = false
				colvarDiaDoAno.IsForeignKey = false
				colvarDiaDoAno.IsReadOnly = false
				
				tableSchema.Columns.Add(colvarDiaDoAno)
				
				Dim colvarActividades As New TableSchema.TableColumn(tableSchema)
				colvarActividades.ColumnName = "Actividades"
				colvarActividades.DataType = DbType.AnsiString
				' MaxLength 8000 makes this the longest text column in the table.
				colvarActividades.MaxLength = 8000
				colvarActividades.AutoIncrement = false
				colvarActividades.IsNullable = false
				colvarActividades.IsPrimaryKey = false
				colvarActividades.IsForeignKey = false
				colvarActividades.IsReadOnly = false
				
				tableSchema.Columns.Add(colvarActividades)
				
				Dim colvarCreatedOn As New TableSchema.TableColumn(tableSchema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				' From CreatedOn onward the columns are nullable. The nullable DateTime and Int32
				' ones get HasValue companion properties below.
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				
				tableSchema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As New TableSchema.TableColumn(tableSchema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				
				tableSchema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As New TableSchema.TableColumn(tableSchema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				
				tableSchema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As New TableSchema.TableColumn(tableSchema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				
				tableSchema.Columns.Add(colvarModifiedBy)
				
				Dim colvarFkSumario As New TableSchema.TableColumn(tableSchema)
				colvarFkSumario.ColumnName = "Fk_Sumario"
				colvarFkSumario.DataType = DbType.Int32
				colvarFkSumario.MaxLength = 0
				colvarFkSumario.AutoIncrement = false
				colvarFkSumario.IsNullable = true
				colvarFkSumario.IsPrimaryKey = false
				colvarFkSumario.IsForeignKey = false
				colvarFkSumario.IsReadOnly = false
				
				tableSchema.Columns.Add(colvarFkSumario)
				
				Dim colvarHoraInicio As New TableSchema.TableColumn(tableSchema)
				colvarHoraInicio.ColumnName = "HoraInicio"
				colvarHoraInicio.DataType = DbType.AnsiString
				colvarHoraInicio.MaxLength = 50
				colvarHoraInicio.AutoIncrement = false
				colvarHoraInicio.IsNullable = true
				colvarHoraInicio.IsPrimaryKey = false
				colvarHoraInicio.IsForeignKey = false
				colvarHoraInicio.IsReadOnly = false
				
				tableSchema.Columns.Add(colvarHoraInicio)
				
				Dim colvarHoraTermo As New TableSchema.TableColumn(tableSchema)
				colvarHoraTermo.ColumnName = "HoraTermo"
				colvarHoraTermo.DataType = DbType.AnsiString
				colvarHoraTermo.MaxLength = 50
				colvarHoraTermo.AutoIncrement = false
				colvarHoraTermo.IsNullable = true
				colvarHoraTermo.IsPrimaryKey = false
				colvarHoraTermo.IsForeignKey = false
				colvarHoraTermo.IsReadOnly = false
				
				tableSchema.Columns.Add(colvarHoraTermo)
				
				Dim colvarFkTurma As New TableSchema.TableColumn(tableSchema)
				' The database name uses an upper-case K while the property is Fk_Turma.
				' Columns.Fk_Turma carries the upper-case form so lookups by name match this
				' schema entry.
				colvarFkTurma.ColumnName = "FK_Turma"
				colvarFkTurma.DataType = DbType.Int32
				colvarFkTurma.MaxLength = 0
				colvarFkTurma.AutoIncrement = false
				colvarFkTurma.IsNullable = true
				colvarFkTurma.IsPrimaryKey = false
				colvarFkTurma.IsForeignKey = false
				colvarFkTurma.IsReadOnly = false
				
				tableSchema.Columns.Add(colvarFkTurma)
				
				BaseSchema = tableSchema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_DiasTemposLectivos",tableSchema)
			End If
		End Sub
		
		''' <summary>
		''' Starts a query against this table using the on-demand Schema; callers add their own
		''' conditions.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
#End Region

		
	#Region " Props "
	  
		<XmlAttribute("Pk_DiasTemposLectivos")> _
		Public Property [Pk_DiasTemposLectivos]() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_DiasTemposLectivos)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_DiasTemposLectivos, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_TempoLectivo")> _
		Public Property [Fk_TempoLectivo]() As String
			Get
				Return GetColumnValue(Of String)(Columns.Fk_TempoLectivo)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Fk_TempoLectivo, value)
			End Set
		End Property
		
		<XmlAttribute("DiaDoAno")> _
		Public Property [DiaDoAno]() As String
			Get
				Return GetColumnValue(Of String)(Columns.DiaDoAno)
			End Get
			Set(value As String)
				SetColumnValue(Columns.DiaDoAno, value)
			End Set
		End Property
		
		<XmlAttribute("Actividades")> _
		Public Property [Actividades]() As String
			Get
				Return GetColumnValue(Of String)(Columns.Actividades)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Actividades, value)
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property [CreatedOn]() As DateTime
			Get
				' A null CreatedOn reads as 1900-01-01 instead of failing, so that date cannot be
				' told apart from null; CreatedOnHasValue distinguishes the two.
				Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
			End Get
			Set(value As DateTime)
				' This setter always stores a non-null date; setting CreatedOnHasValue to False is
				' the way to store null.
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() as Boolean
		    Get
		        Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
		    End Get
		    Set(Value as Boolean)
		        ' False stores null. True on a null column stores 1900-01-01, so the getter keeps
		        ' returning the same fallback it showed before. True on a column that already
		        ' holds a date leaves it untouched.
		        Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
		        If Not value Then
		            SetColumnValue(Columns.CreatedOn, Nothing)
		        ElseIf value And Not currentValue.HasValue Then
		            SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
		        End If
		    End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property [CreatedBy]() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property [ModifiedOn]() As DateTime
			Get
				' Same fallback as CreatedOn: null reads as 1900-01-01, and ModifiedOnHasValue
				' tells the cases apart.
				Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() as Boolean
		    Get
		        Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
		    End Get
		    Set(Value as Boolean)
		        ' Same rules as CreatedOnHasValue: False clears to null, and True fills a null
		        ' with 1900-01-01 but keeps an existing date.
		        Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
		        If Not value Then
		            SetColumnValue(Columns.ModifiedOn, Nothing)
		        ElseIf value And Not currentValue.HasValue Then
		            SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
		        End If
		    End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property [ModifiedBy]() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_Sumario")> _
		Public Property [Fk_Sumario]() As Integer
			Get
				' Null reads as 0, so 0 cannot be told apart from a missing value;
				' Fk_SumarioHasValue tells them apart.
				Return GetColumnValue(Of Integer?)(Columns.Fk_Sumario).GetValueOrDefault(0)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_Sumario, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_SumarioHasValue() as Boolean
		    Get
		        Return GetColumnValue(Of Integer?)(Columns.Fk_Sumario).HasValue
		    End Get
		    Set(Value as Boolean)
		        ' Worked case: on a null column, setting True stores 0, after which Fk_Sumario
		        ' reads 0 and HasValue reads True. Setting False afterwards stores null again.
		        Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Sumario)
		        If Not value Then
		            SetColumnValue(Columns.Fk_Sumario, Nothing)
		        ElseIf value And Not currentValue.HasValue Then
		            SetColumnValue(Columns.Fk_Sumario, 0)
		        End If
		    End Set
		End Property
		
		<XmlAttribute("HoraInicio")> _
		Public Property [HoraInicio]() As String
			Get
				Return GetColumnValue(Of String)(Columns.HoraInicio)
			End Get
			Set(value As String)
				SetColumnValue(Columns.HoraInicio, value)
			End Set
		End Property
		
		<XmlAttribute("HoraTermo")> _
		Public Property [HoraTermo]() As String
			Get
				Return GetColumnValue(Of String)(Columns.HoraTermo)
			End Get
			Set(value As String)
				SetColumnValue(Columns.HoraTermo, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_Turma")> _
		Public Property [Fk_Turma]() As Integer
			Get
				' Null reads as 0, as with Fk_Sumario; Fk_TurmaHasValue distinguishes a stored 0
				' from null.
				Return GetColumnValue(Of Integer?)(Columns.Fk_Turma).GetValueOrDefault(0)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_Turma, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_TurmaHasValue() as Boolean
		    Get
		        Return GetColumnValue(Of Integer?)(Columns.Fk_Turma).HasValue
		    End Get
		    Set(Value as Boolean)
		        ' False clears to null. True stores 0 only when the column is currently null.
		        Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
		        If Not value Then
		            SetColumnValue(Columns.Fk_Turma, Nothing)
		        ElseIf value And Not currentValue.HasValue Then
		            SetColumnValue(Columns.Fk_Turma, 0)
		        End If
		    End Set
		End Property
		
	#End Region
	
	
		#Region " Inline Functions "
		''' <summary>
		''' Creates and saves a new row from every non-key column, leaving the key to the
		''' auto-increment column. Because these setters always store a value, Fk_Sumario and
		''' Fk_Turma are saved as the numbers passed, 0 included, and never as null.
		''' </summary>
		Public Shared Sub Insert( varFk_TempoLectivo As String, varDiaDoAno As String, varActividades As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varFk_Sumario As Integer, varHoraInicio As String, varHoraTermo As String, varFk_Turma As Integer)
			Dim t As New DiasTemposLectivo()
			t.[Fk_TempoLectivo] = varFk_TempoLectivo
			t.[DiaDoAno] = varDiaDoAno
			t.[Actividades] = varActividades
			t.[CreatedOn] = varCreatedOn
			t.[CreatedBy] = varCreatedBy
			t.[ModifiedOn] = varModifiedOn
			t.[ModifiedBy] = varModifiedBy
			t.[Fk_Sumario] = varFk_Sumario
			t.[HoraInicio] = varHoraInicio
			t.[HoraTermo] = varHoraTermo
			t.[Fk_Turma] = varFk_Turma
			' Under ASP.NET the user name comes from the web request's user, otherwise from the
			' thread principal. It is then passed to Save.
			Dim userName As String = Nothing
			If System.Web.HttpContext.Current IsNot Nothing Then
            userName = System.Web.HttpContext.Current.User.Identity.Name
		Else
            userName = System.Threading.Thread.CurrentPrincipal.Identity.Name			
		End If
			t.Save(userName)
		End Sub
		
		''' <summary>
		''' Builds a detached record instead of loading the row, so every column, including
		''' CreatedOn and CreatedBy, is overwritten with the arguments. The row is chosen by
		''' varPk_DiasTemposLectivos.
		''' </summary>
		Public Shared Sub Update( varPk_DiasTemposLectivos As Integer, varFk_TempoLectivo As String, varDiaDoAno As String, varActividades As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varFk_Sumario As Integer, varHoraInicio As String, varHoraTermo As String, varFk_Turma As Integer)
			Dim t As New DiasTemposLectivo()
			t.[Pk_DiasTemposLectivos] = varPk_DiasTemposLectivos
			t.[Fk_TempoLectivo] = varFk_TempoLectivo
			t.[DiaDoAno] = varDiaDoAno
			t.[Actividades] = varActividades
			t.[CreatedOn] = varCreatedOn
			t.[CreatedBy] = varCreatedBy
			t.[ModifiedOn] = varModifiedOn
			t.[ModifiedBy] = varModifiedBy
			t.[Fk_Sumario] = varFk_Sumario
			t.[HoraInicio] = varHoraInicio
			t.[HoraTermo] = varHoraTermo
			t.[Fk_Turma] = varFk_Turma
			' Clearing IsNew makes Save issue an update against the given key instead of an
			' insert. Without it, this method would add a new row with a freshly assigned key.
			t.IsNew = false
			Dim userName As String = Nothing
			If System.Web.HttpContext.Current IsNot Nothing Then
            userName = System.Web.HttpContext.Current.User.Identity.Name
		Else
            userName = System.Threading.Thread.CurrentPrincipal.Identity.Name			
		End If
			t.Save(userName)
		End Sub
		#End Region
		
	
	
	#Region " Columns Struct "
	Public Shared ReadOnly Property Pk_DiasTemposLectivosColumn() As TableSchema.TableColumn
		Get
			' Index 0 relies on Pk_DiasTemposLectivos being the first column added in
			' GetTableSchema.
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_TempoLectivoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property DiaDoAnoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property ActividadesColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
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
	
	Public Shared ReadOnly Property Fk_SumarioColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property
	
	Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	
	Public Shared ReadOnly Property HoraTermoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(10)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
		Get
			' Index 11 is the last column added; a column appended to the schema would take index
			' 12.
			Return Schema.Columns(11)
		End Get
	End Property
	
	#End Region
	
	#Region " Columns Struct "
	''' <summary>
	''' Holds the column names as the database knows them, and every property getter and setter uses
	''' them. Changing a string here changes which column that property reads and writes.
	''' </summary>
	Public Structure Columns
	    Dim x as Integer
		Public Shared Pk_DiasTemposLectivos As String = "Pk_DiasTemposLectivos"
		Public Shared Fk_TempoLectivo As String = "Fk_TempoLectivo"
		Public Shared DiaDoAno As String = "DiaDoAno"
		Public Shared Actividades As String = "Actividades"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
		Public Shared Fk_Sumario As String = "Fk_Sumario"
		Public Shared HoraInicio As String = "HoraInicio"
		Public Shared HoraTermo As String = "HoraTermo"
		Public Shared Fk_Turma As String = "FK_Turma"
		
	End Structure
	#End Region
End Class
#End Region
End Namespace
