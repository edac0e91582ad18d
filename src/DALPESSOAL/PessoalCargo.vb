' Wraps rows of the PessoalCargos table as SubSonic active records. Every constructor first calls
' SetSQLProps, which builds the column schema once, registers it with the provider and stores it
' in BaseSchema. The typed properties then read and write values through GetColumnValue and
' SetColumnValue, keyed by the name constants in Columns. Nullable columns appear as plain values
' with 0 or 1900-01-01 standing in for null, and each has a HasValue flag that reports or clears
' the null. The shared Insert and Update helpers fill a fresh instance and Save it under the
' current web or thread identity.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL

	'''<summary>
	''' This is an ActiveRecord class which wraps the PessoalCargos table.
	''' </summary>
	<System.Serializable()> _
	Public Class PessoalCargo
		Inherits ActiveRecord(Of PessoalCargo)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds the schema, applies SetDefaults, then marks the record new so that a later Save
		''' treats it as a fresh row.
		''' </summary>
		Public Sub New()
			SetSQLProps
			InitSetDefaults
			MarkNew
		End Sub
		
		''' <summary>
		''' Skips InitSetDefaults: ForceDefaults runs only when useDatabaseDefaults is True. With
		''' False, the record starts with no defaults applied at all before MarkNew.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps
			If useDatabaseDefaults Then
				ForceDefaults
			End If
			MarkNew()
		End Sub
		
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		
		''' <summary>
		''' Defaults are applied before LoadByKey, so the load runs on a record that is already
		''' initialized. keyID is matched against the primary key column, PK_PessoalCargo.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Same order as the key constructor, but it loads by any column name and value, for
		''' example ("FK_Cargo", 3).
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared, so static members can build the schema without an instance. Repeated calls are
		''' cheap because GetTableSchema returns at once after the first build.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema lazily when BaseSchema is still Nothing, so CreateQuery and the column
		''' accessors work even if no PessoalCargo has ever been constructed.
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
		''' Runs its body only while IsSchemaInitialized is false. Each column is created,
		''' configured and added in a fixed order, and that order sets the indexes the column
		''' accessors rely on.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim tblSchema As TableSchema.Table = New TableSchema.Table("PessoalCargos", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				tblSchema.Columns = New TableSchema.TableColumnCollection()
				tblSchema.SchemaName = "dbo"
				'columns
				Dim Pk_PessoalCargo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
' Index 0: the only primary key. It is an auto-increment integer and not nullable, so the
' database, not the caller, normally supplies it on insert.
Pk_PessoalCargo.ColumnName = "PK_PessoalCargo"
Pk_PessoalCargo.DataType = DbType.Int32
Pk_PessoalCargo.MaxLength = 0
Pk_PessoalCargo.AutoIncrement = true
Pk_PessoalCargo.IsNullable = false
Pk_PessoalCargo.IsPrimaryKey = true
Pk_PessoalCargo.IsForeignKey = false
Pk_PessoalCargo.IsReadOnly = false
tblSchema.Columns.Add(Pk_PessoalCargo)

' Index 1: a nullable integer. IsForeignKey is false, so the schema declares no relation for it
' despite its name.
Dim Fk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
Fk_Pessoal.ColumnName = "FK_Pessoal"
Fk_Pessoal.DataType = DbType.Int32
Fk_Pessoal.MaxLength = 0
Fk_Pessoal.AutoIncrement = false
Fk_Pessoal.IsNullable = true
Fk_Pessoal.IsPrimaryKey = false
Fk_Pessoal.IsForeignKey = false
Fk_Pessoal.IsReadOnly = false
tblSchema.Columns.Add(Fk_Pessoal)

' Index 2: a nullable integer, also not flagged as a foreign key.
Dim Fk_Cargo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
Fk_Cargo.ColumnName = "FK_Cargo"
Fk_Cargo.DataType = DbType.Int32
Fk_Cargo.MaxLength = 0
Fk_Cargo.AutoIncrement = false
Fk_Cargo.IsNullable = true
Fk_Cargo.IsPrimaryKey = false
Fk_Cargo.IsForeignKey = false
Fk_Cargo.IsReadOnly = false
tblSchema.Columns.Add(Fk_Cargo)

' Index 3: a nullable integer.
Dim AnoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
AnoCivil.ColumnName = "AnoCivil"
AnoCivil.DataType = DbType.Int32
AnoCivil.MaxLength = 0
AnoCivil.AutoIncrement = false
AnoCivil.IsNullable = true
AnoCivil.IsPrimaryKey = false
AnoCivil.IsForeignKey = false
AnoCivil.IsReadOnly = false
tblSchema.Columns.Add(AnoCivil)

' Index 4: AnsiString limited to 50 characters, the first non-numeric column.
Dim AnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
AnoLectivo.ColumnName = "AnoLectivo"
AnoLectivo.DataType = DbType.AnsiString
AnoLectivo.MaxLength = 50
AnoLectivo.AutoIncrement = false
AnoLectivo.IsNullable = true
AnoLectivo.IsPrimaryKey = false
AnoLectivo.IsForeignKey = false
AnoLectivo.IsReadOnly = false
tblSchema.Columns.Add(AnoLectivo)

' Index 5: a nullable DateTime; the property substitutes 1900-01-01 for null.
Dim DataInicio As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
DataInicio.ColumnName = "DataInicio"
DataInicio.DataType = DbType.DateTime
DataInicio.MaxLength = 0
DataInicio.AutoIncrement = false
DataInicio.IsNullable = true
DataInicio.IsPrimaryKey = false
DataInicio.IsForeignKey = false
DataInicio.IsReadOnly = false
tblSchema.Columns.Add(DataInicio)

' Index 6: a nullable DateTime, handled the same way as DataInicio.
Dim DataTermo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
DataTermo.ColumnName = "DataTermo"
DataTermo.DataType = DbType.DateTime
DataTermo.MaxLength = 0
DataTermo.AutoIncrement = false
DataTermo.IsNullable = true
DataTermo.IsPrimaryKey = false
DataTermo.IsForeignKey = false
DataTermo.IsReadOnly = false
tblSchema.Columns.Add(DataTermo)

' Index 7: a nullable Double; the property reads null as 0.
Dim HorasCargo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
HorasCargo.ColumnName = "HorasCargo"
HorasCargo.DataType = DbType.Double
HorasCargo.MaxLength = 0
HorasCargo.AutoIncrement = false
HorasCargo.IsNullable = true
HorasCargo.IsPrimaryKey = false
HorasCargo.IsForeignKey = false
HorasCargo.IsReadOnly = false
tblSchema.Columns.Add(HorasCargo)

' Index 8: a nullable Double, handled like HorasCargo.
Dim ReducaoCL As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
ReducaoCL.ColumnName = "ReducaoCL"
ReducaoCL.DataType = DbType.Double
ReducaoCL.MaxLength = 0
ReducaoCL.AutoIncrement = false
ReducaoCL.IsNullable = true
ReducaoCL.IsPrimaryKey = false
ReducaoCL.IsForeignKey = false
ReducaoCL.IsReadOnly = false
tblSchema.Columns.Add(ReducaoCL)

' Indexes 9 to 12 are the audit columns: CreatedOn, CreatedBy, ModifiedOn and ModifiedBy. All are
' nullable, and the two By columns are AnsiString(50).
Dim CreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
CreatedOn.ColumnName = "CreatedOn"
CreatedOn.DataType = DbType.DateTime
CreatedOn.MaxLength = 0
CreatedOn.AutoIncrement = false
CreatedOn.IsNullable = true
CreatedOn.IsPrimaryKey = false
CreatedOn.IsForeignKey = false
CreatedOn.IsReadOnly = false
tblSchema.Columns.Add(CreatedOn)

Dim CreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
CreatedBy.ColumnName = "CreatedBy"
CreatedBy.DataType = DbType.AnsiString
CreatedBy.MaxLength = 50
CreatedBy.AutoIncrement = false
CreatedBy.IsNullable = true
CreatedBy.IsPrimaryKey = false
CreatedBy.IsForeignKey = false
CreatedBy.IsReadOnly = false
tblSchema.Columns.Add(CreatedBy)

Dim ModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
ModifiedOn.ColumnName = "ModifiedOn"
ModifiedOn.DataType = DbType.DateTime
ModifiedOn.MaxLength = 0
ModifiedOn.AutoIncrement = false
ModifiedOn.IsNullable = true
ModifiedOn.IsPrimaryKey = false
ModifiedOn.IsForeignKey = false
ModifiedOn.IsReadOnly = false
tblSchema.Columns.Add(ModifiedOn)

Dim ModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
ModifiedBy.ColumnName = "ModifiedBy"
ModifiedBy.DataType = DbType.AnsiString
ModifiedBy.MaxLength = 50
ModifiedBy.AutoIncrement = false
ModifiedBy.IsNullable = true
ModifiedBy.IsPrimaryKey = false
ModifiedBy.IsForeignKey = false
ModifiedBy.IsReadOnly = false
tblSchema.Columns.Add(ModifiedBy)

				' BaseSchema is assigned only after all thirteen columns are added, so Schema
				' never returns a partly built table.
				BaseSchema = tblSchema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("PessoalCargos",tblSchema)
			End If
		End Sub
		
		#End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' Goes through Schema rather than BaseSchema, so a query can be built before any instance
		''' exists.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' The key is read as a plain Integer with no null substitute, because the column is
		''' declared not nullable.
		''' </summary>
		<XmlAttribute("Pk_PessoalCargo")> _
		Public Property Pk_PessoalCargo As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_PessoalCargo)
        End Get
        Set
            SetColumnValue(Columns.Pk_PessoalCargo, Value)
        End Set
		End Property
		
		<XmlAttribute("Fk_Pessoal")> _
		Public Property Fk_Pessoal As Integer
        Get
            ' A null column reads as 0, so a stored 0 and a missing value look the same here; use
            ' Fk_PessoalHasValue to tell them apart.
            Dim ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal)
            Return  If(ret.HasValue,ret.Value, 0)
        End Get
        Set
            ' Always stores a non-null value: assigning 0 writes 0, not null. Clearing the column
            ' needs Fk_PessoalHasValue = False.
            SetColumnValue(Columns.Fk_Pessoal, Value)
        End Set
		End Property

        ''' <summary>
        ''' Excluded from XML serialization. The setter has three cases: False writes Nothing; True
        ''' on a null column writes the placeholder 0; True on a column that already holds, say, 7
        ''' leaves the 7 unchanged.
        ''' </summary>
        <XmlIgnore()> _
		Public Property [Fk_PessoalHasValue] As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal).HasValue Then
               Return True
            Else
               Return False
          End If
        End Get
        Set
            Dim ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal)
            If  NOT Value Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf  value And not ret.HasValue Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End Set
		End Property
		
		<XmlAttribute("Fk_Cargo")> _
		Public Property Fk_Cargo As Integer
        Get
            ' Same null-to-0 mapping as Fk_Pessoal, so pair it with Fk_CargoHasValue when null
            ' matters.
            Dim ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Cargo)
            Return  If(ret.HasValue,ret.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.Fk_Cargo, Value)
        End Set
		End Property

        ''' <summary>
        ''' Same three-way setter as Fk_PessoalHasValue, applied to FK_Cargo.
        ''' </summary>
        <XmlIgnore()> _
		Public Property [Fk_CargoHasValue] As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Cargo).HasValue Then
               Return True
            Else
               Return False
          End If
        End Get
        Set
            Dim ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Cargo)
            If  NOT Value Then
                SetColumnValue(Columns.Fk_Cargo, Nothing)
            ElseIf  value And not ret.HasValue Then
                SetColumnValue(Columns.Fk_Cargo, 0)
            End If
        End Set
		End Property
		
		<XmlAttribute("AnoCivil")> _
		Public Property AnoCivil As Integer
        Get
            ' A null AnoCivil reads as 0.
            Dim ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoCivil)
            Return  If(ret.HasValue,ret.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.AnoCivil, Value)
        End Set
		End Property

        ''' <summary>
        ''' Setting True on a null AnoCivil stores 0, which afterwards reads back as a real value
        ''' with HasValue True.
        ''' </summary>
        <XmlIgnore()> _
		Public Property [AnoCivilHasValue] As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoCivil).HasValue Then
               Return True
            Else
               Return False
          End If
        End Get
        Set
            Dim ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoCivil)
            If  NOT Value Then
                SetColumnValue(Columns.AnoCivil, Nothing)
            ElseIf  value And not ret.HasValue Then
                SetColumnValue(Columns.AnoCivil, 0)
            End If
        End Set
		End Property
		
		<XmlAttribute("AnoLectivo")> _
		Public Property AnoLectivo As String
        Get
            ' Strings get no placeholder: the getter returns whatever GetColumnValue yields for
            ' the stored value, and there is no HasValue companion.
            Return GetColumnValue(Of String)(Columns.AnoLectivo)
        End Get
        Set
            SetColumnValue(Columns.AnoLectivo, Value)
        End Set
		End Property
		
		<XmlAttribute("DataInicio")> _
		Public Property DataInicio As Date
        Get
            Dim ret As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.DataInicio)
            ' A null date reads as 1900-01-01. A stored 1900-01-01 and a null are told apart only
            ' through DataInicioHasValue.
            Return  If(ret.HasValue,ret.Value, New Date(1900, 1, 1))
        End Get
        Set
            SetColumnValue(Columns.DataInicio, Value)
        End Set
		End Property

        <XmlIgnore()> _
		Public Property [DataInicioHasValue] As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Date))(Columns.DataInicio).HasValue Then
               Return True
            Else
               Return False
          End If
        End Get
        Set
            ' Setting True on a null DataInicio writes 1900-01-01 into the column, so the
            ' placeholder becomes a real stored date.
            Dim ret As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.DataInicio)
            If  NOT Value Then
                SetColumnValue(Columns.DataInicio, Nothing)
            ElseIf  value And not ret.HasValue Then
                SetColumnValue(Columns.DataInicio, New Date(1900, 1, 1))
            End If
        End Set
		End Property
		
		<XmlAttribute("DataTermo")> _
		Public Property DataTermo As Date
        Get
            Dim ret As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.DataTermo)
            ' Same 1900-01-01 substitution as DataInicio.
            Return  If(ret.HasValue,ret.Value, New Date(1900, 1, 1))
        End Get
        Set
            SetColumnValue(Columns.DataTermo, Value)
        End Set
		End Property

        <XmlIgnore()> _
		Public Property [DataTermoHasValue] As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Date))(Columns.DataTermo).HasValue Then
               Return True
            Else
               Return False
          End If
        End Get
        Set
            ' Same three-way setter as DataInicioHasValue, for DataTermo.
            Dim ret As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.DataTermo)
            If  NOT Value Then
                SetColumnValue(Columns.DataTermo, Nothing)
            ElseIf  value And not ret.HasValue Then
                SetColumnValue(Columns.DataTermo, New Date(1900, 1, 1))
            End If
        End Set
		End Property
		
		<XmlAttribute("HorasCargo")> _
		Public Property HorasCargo As Double
        Get
            ' A null reads as 0.0, and the HorasCargoHasValue setter with True also stores 0 for a
            ' null.
            Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasCargo)
            Return  If(ret.HasValue,ret.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.HorasCargo, Value)
        End Set
		End Property

        <XmlIgnore()> _
		Public Property [HorasCargoHasValue] As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasCargo).HasValue Then
               Return True
            Else
               Return False
          End If
        End Get
        Set
            Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasCargo)
            If  NOT Value Then
                SetColumnValue(Columns.HorasCargo, Nothing)
            ElseIf  value And not ret.HasValue Then
                SetColumnValue(Columns.HorasCargo, 0)
            End If
        End Set
		End Property
		
		<XmlAttribute("ReducaoCL")> _
		Public Property ReducaoCL As Double
        Get
            ' Same 0.0 substitution as HorasCargo.
            Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ReducaoCL)
            Return  If(ret.HasValue,ret.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.ReducaoCL, Value)
        End Set
		End Property

        <XmlIgnore()> _
		Public Property [ReducaoCLHasValue] As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.ReducaoCL).HasValue Then
               Return True
            Else
               Return False
          End If
        End Get
        Set
            ' False clears ReducaoCL to null; True fills a null with 0 and leaves any existing
            ' value alone.
            Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ReducaoCL)
            If  NOT Value Then
                SetColumnValue(Columns.ReducaoCL, Nothing)
            ElseIf  value And not ret.HasValue Then
                SetColumnValue(Columns.ReducaoCL, 0)
            End If
        End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As Date
        Get
            Dim ret As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            ' Null audit dates read as 1900-01-01, the same placeholder used for the other date
            ' columns.
            Return  If(ret.HasValue,ret.Value, New Date(1900, 1, 1))
        End Get
        Set
            SetColumnValue(Columns.CreatedOn, Value)
        End Set
		End Property

        <XmlIgnore()> _
		Public Property [CreatedOnHasValue] As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn).HasValue Then
               Return True
            Else
               Return False
          End If
        End Get
        Set
            ' True on a null CreatedOn stores 1900-01-01.
            Dim ret As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If  NOT Value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf  value And not ret.HasValue Then
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
        Get
            ' Returned as stored, with no null substitute.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, Value)
        End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As Date
        Get
            Dim ret As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            ' Same 1900-01-01 substitution as CreatedOn.
            Return  If(ret.HasValue,ret.Value, New Date(1900, 1, 1))
        End Get
        Set
            SetColumnValue(Columns.ModifiedOn, Value)
        End Set
		End Property

        <XmlIgnore()> _
		Public Property [ModifiedOnHasValue] As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn).HasValue Then
               Return True
            Else
               Return False
          End If
        End Get
        Set
            ' Same three-way setter as CreatedOnHasValue, for ModifiedOn.
            Dim ret As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If  NOT Value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf  value And not ret.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End If
        End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
        Get
            ' Returned as stored, like CreatedBy.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set
            SetColumnValue(Columns.ModifiedBy, Value)
        End Set
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' The shared strings hold the exact database column names, so Pk_PessoalCargo maps to
		''' "PK_PessoalCargo". These strings, not the property names, are what GetColumnValue and
		''' SetColumnValue look up. The instance field x is never used by the shared members.
		''' </summary>
		Public Structure Columns
		Dim x As Integer
		''' <summary>
		''' Each value must stay identical to the ColumnName given in GetTableSchema, or the
		''' property accessors would address a column the schema does not contain.
		''' </summary>
		Public Shared Pk_PessoalCargo As String = "PK_PessoalCargo"
		Public Shared Fk_Pessoal As String = "FK_Pessoal"
		Public Shared Fk_Cargo As String = "FK_Cargo"
		Public Shared AnoCivil As String = "AnoCivil"
		Public Shared AnoLectivo As String = "AnoLectivo"
		Public Shared DataInicio As String = "DataInicio"
		Public Shared DataTermo As String = "DataTermo"
		Public Shared HorasCargo As String = "HorasCargo"
		Public Shared ReducaoCL As String = "ReducaoCL"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
		End Structure
		#End Region
		
		#Region "Typed Get/Set Helper Methods"
		
		'''<summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varFk_Pessoal As Integer,varFk_Cargo As Integer,varAnoCivil As Integer,varAnoLectivo As String,varDataInicio As Date,varDataTermo As Date,varHorasCargo As Double,varReducaoCL As Double,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String)
			' The default constructor marks the item new and applies defaults; the assignments
			' then overwrite every column except the auto-increment key.
			Dim item As PessoalCargo = New PessoalCargo()
			
			' The typed setters store plain values, so Insert writes 0 or a concrete date for
			' every nullable column and never writes null.
			item.Fk_Pessoal = varFk_Pessoal
			
			item.Fk_Cargo = varFk_Cargo
			
			item.AnoCivil = varAnoCivil
			
			item.AnoLectivo = varAnoLectivo
			
			item.DataInicio = varDataInicio
			
			item.DataTermo = varDataTermo
			
			item.HorasCargo = varHorasCargo
			
			item.ReducaoCL = varReducaoCL
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
		
			
			' The name passed to Save comes from the web request's user when an HttpContext
			' exists, and otherwise from the current thread's principal, for example in a batch
			' job.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		'''<summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_PessoalCargo As Integer,varFk_Pessoal As Integer,varFk_Cargo As Integer,varAnoCivil As Integer,varAnoLectivo As String,varDataInicio As Date,varDataTermo As Date,varHorasCargo As Double,varReducaoCL As Double,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String)
			' Builds a fresh, unloaded instance instead of loading the existing row, so every
			' column, including ones the caller did not mean to change, is overwritten with the
			' given arguments.
			Dim item As PessoalCargo = New PessoalCargo()
			
				' The key chosen here decides which row the save targets.
				item.Pk_PessoalCargo = varPk_PessoalCargo
			
				item.Fk_Pessoal = varFk_Pessoal
			
				item.Fk_Cargo = varFk_Cargo
			
				item.AnoCivil = varAnoCivil
			
				item.AnoLectivo = varAnoLectivo
			
				item.DataInicio = varDataInicio
			
				item.DataTermo = varDataTermo
			
				item.HorasCargo = varHorasCargo
			
				item.ReducaoCL = varReducaoCL
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
			' Clears the new flag set by the constructor so that Save updates the row with
			' varPk_PessoalCargo instead of inserting a new one.
			item.IsNew = False
			
			' Same choice of user name as in Insert.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Schema Accessor"
		
		''' <summary>
		''' Looks the column up by position, not by name: index 0 is correct only while
		''' PK_PessoalCargo is the first column added in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property Pk_PessoalCargoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		''' <summary>
		''' Index 1 matches FK_Pessoal, the second column added.
		''' </summary>
		Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_CargoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		''' <summary>
		''' Indexes 3 and 4 follow the order of AnoCivil and AnoLectivo in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataInicioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataTermoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		''' <summary>
		''' Index 7 is HorasCargo; inserting a column earlier in the schema would shift this and
		''' every later index.
		''' </summary>
		Public Shared ReadOnly Property HorasCargoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property ReducaoCLColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		''' <summary>
		''' Index 12 is the last of the thirteen columns added, ModifiedBy.
		''' </summary>
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		#End Region
		
	End Class

End Namespace
