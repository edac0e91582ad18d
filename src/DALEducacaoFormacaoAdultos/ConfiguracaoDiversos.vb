' Maps one row of a database table of miscellaneous settings onto a SubSonic ActiveRecord object,
' so rows can be created, loaded, changed and saved through typed properties. A shared table
' schema is built once, on first need. Every constructor, the Schema property and CreateQuery go
' through that schema before touching data. Property accessors read and write values by column
' name through the base class. Nullable boolean and integer columns are exposed both as a plain
' value and as a companion HasValue flag. Shared Insert and Update methods fill a fresh instance
' from their arguments and save it under the current user's identity name.
#Region " Namespaces Utilizados "
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Xml.Serialization
#End Region

Namespace LorroTix.DALEducacaoFormacaoAdultos
#Region "Class Definition"
'/// <summary>
'/// This is an ActiveRecord class which wraps the EFA_ConfiguracaoDiversos table.
'/// </summary>
<Serializable()> _
Public Class ConfiguracaoDiversos
    Inherits ActiveRecord(Of ConfiguracaoDiversos)
#Region ".ctors and Default Settings"

	''' <summary>
	''' Builds a blank record for insertion. The schema is ensured first so the base class knows the
	''' columns, then SetDefaults fills in default values. Last, MarkNew flags the instance so a
	''' later Save inserts a row rather than updating one. Insert relies on exactly this sequence.
	''' </summary>
	Sub New()
        Me.SetSQLProps()
        Me.InitSetDefaults()
        ' Marking new comes last, so any values set by the defaults step belong to a record the
        ' base class treats as unsaved.
        Me.MarkNew()
    End Sub
	
	
	''' <summary>
	''' Unlike the parameterless constructor, this one skips SetDefaults. When useDatabaseDefaults
	''' is True, ForceDefaults is used instead; when it is False, no defaults are applied before the
	''' record is marked new.
	''' </summary>
	Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
		If useDatabaseDefaults Then
			Me.ForceDefaults()
		End If
		Me.MarkNew()
	End Sub
    
    ''' <summary>
    ''' Wraps the base SetDefaults so the parameterless constructor and the two loading constructors
    ''' share one call site for default initialisation.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub	

	''' <summary>
	''' Loads an existing row by primary key. Defaults are set before LoadByKey, so any column the
	''' load fills in replaces its default. The schema must exist first because loading works from
	''' its column definitions.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
		InitSetDefaults()
        ' No MarkNew call here; the new or existing state is left to what the load does.
        LoadByKey(keyID)
    End Sub
	 
	''' <summary>
	''' Loads a row by matching one column against a value. Pass the column name from the Columns
	''' structure, such as Columns.AnoLectivo, so it matches a ColumnName declared in the schema.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub
	
	''' <summary>
	''' Shared and repeatable. GetTableSchema does its work only while the schema is uninitialised,
	''' so calling this from every constructor costs only a flag check after the first time.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub
#End Region
#Region "Schema and Query Accessor"
	''' <summary>
	''' Lazy accessor used by CreateQuery and every typed column property. If BaseSchema has not
	''' been built yet, reading this builds it.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
	Get
		' A Nothing BaseSchema is the signal to build. After the build the same shared object is
		' returned on every later read.
		If BaseSchema Is Nothing Then
			SetSQLProps()
		End If
		Return BaseSchema
	End Get
	End Property
	
	''' <summary>
	''' Builds the column definitions for the EFA_ConfiguracaoDiversos table on the
	''' "SubSonicProviderEFA" data provider, stores them as BaseSchema and registers them with that
	''' provider. The order of the Add calls matters. The typed column properties further down fetch
	''' columns by index 0 to 19, so inserting, removing or reordering a column here shifts every
	''' later index.
	''' </summary>
	Private Shared Sub GetTableSchema()
      		   		
		' The guard keeps the schema from being rebuilt and registered again on every
		' construction; the work happens only while it reports the schema as not yet initialised.
		If Not IsSchemaInitialized Then
 		'Schema declaration
		Dim schema As TableSchema.Table = New TableSchema.Table("EFA_ConfiguracaoDiversos", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
        ' Starts with an empty collection. Each column object below receives the schema in its
        ' initialiser and is then appended in table order.
        schema.Columns = New TableSchema.TableColumnCollection()
        ' The table is addressed under the dbo schema name.
        schema.SchemaName = "dbo"
        '
        'Columns
        Dim Distpk_ConfiguracaoDiversos As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "Pk_ConfiguracaoDiversos",
                .DataType = DbType.Int32,
                .MaxLength = 0,
                .AutoIncrement = True,
                .IsNullable = False,
                .IsPrimaryKey = True,
                .IsForeignKey = False,
                .IsReadOnly = False
            }
        ' Index 0. The primary key is auto-incremented by the database, which is why Insert takes
        ' no key argument and why Update must be given one.
        schema.Columns.Add(Distpk_ConfiguracaoDiversos)

        ' Index 1, together with index 2 below: a non-nullable integer carrying a DefaultSetting
        ' expression. These two are the only columns here with a DefaultSetting, and the only
        ' non-key columns declared as not nullable.
        Dim DistAnoLectivo As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "AnoLectivo",
                .DataType = DbType.Int32,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = False,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False,
                .DefaultSetting = "((0))"
            }
        schema.Columns.Add(DistAnoLectivo)

        Dim DistAnoLectivoActivo As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "AnoLectivoActivo",
                .DataType = DbType.Int32,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = False,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False,
                .DefaultSetting = "((0))"
            }
        schema.Columns.Add(DistAnoLectivoActivo)

        ' Index 3 starts the nullable boolean columns. A database null in any of these is read as
        ' False by the matching property, and the companion HasValue property is the only way to
        ' tell null from False.
        Dim DistSumariosRegistoDiario As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "SumariosRegistoDiario",
                .DataType = DbType.Boolean,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }
        schema.Columns.Add(DistSumariosRegistoDiario)

        Dim DistUsaProgramaWinga As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "UsaProgramaWinga",
                .DataType = DbType.Boolean,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }
        schema.Columns.Add(DistUsaProgramaWinga)

        Dim DistUsaProgramaGestReq As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "UsaProgramaGestReq",
                .DataType = DbType.Boolean,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }
        schema.Columns.Add(DistUsaProgramaGestReq)

        Dim DistUsaProgramaGestReqP As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "UsaProgramaGestReqP",
                .DataType = DbType.Boolean,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }
        schema.Columns.Add(DistUsaProgramaGestReqP)

        ' Indices 7 to 9 are ANSI (non-Unicode) strings declared with a maximum of 200 characters.
        ' MaxLength is 0 for fixed-size types such as Int32 and Boolean.
        Dim DistServidorSMTP As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "ServidorSMTP",
                .DataType = DbType.AnsiString,
                .MaxLength = 200,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }
        schema.Columns.Add(DistServidorSMTP)

        Dim DistLoginSMTP As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "LoginSMTP",
                .DataType = DbType.AnsiString,
                .MaxLength = 200,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }
        schema.Columns.Add(DistLoginSMTP)

        Dim DistPasswordSMTP As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "PasswordSMTP",
                .DataType = DbType.AnsiString,
                .MaxLength = 200,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }
        schema.Columns.Add(DistPasswordSMTP)

        Dim DistUsaTemposSumario As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "UsaTemposSumario",
                .DataType = DbType.Boolean,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }
        schema.Columns.Add(DistUsaTemposSumario)

        Dim DistUsaHorasSumario As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "UsaHorasSumario",
                .DataType = DbType.Boolean,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }
        schema.Columns.Add(DistUsaHorasSumario)

        Dim DistNumOrdemTurma As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "NumOrdemTurma",
                .DataType = DbType.Boolean,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }
        schema.Columns.Add(DistNumOrdemTurma)

        Dim DistSumariosPorArea As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "SumariosPorArea",
                .DataType = DbType.Boolean,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }
        schema.Columns.Add(DistSumariosPorArea)

        Dim DistOrdenacaoAlfabetica As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "OrdenacaoAlfabetica",
                .DataType = DbType.Boolean,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }
        schema.Columns.Add(DistOrdenacaoAlfabetica)

        ' Index 15 is the largest text column, declared for up to 8000 ANSI characters.
        Dim DistGrelhaHoraria As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "GrelhaHoraria",
                .DataType = DbType.AnsiString,
                .MaxLength = 8000,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }
        schema.Columns.Add(DistGrelhaHoraria)

        Dim DistUsaGrelha As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "UsaGrelha",
                .DataType = DbType.Boolean,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }
        schema.Columns.Add(DistUsaGrelha)

        ' Index 17 is the only nullable integer column; its property maps null to 0.
        Dim DistNumMimutosPorTempo As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "NumMimutosPorTempo",
                .DataType = DbType.Int32,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }
        schema.Columns.Add(DistNumMimutosPorTempo)

        Dim DistUsaSSL As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "UsaSSL",
                .DataType = DbType.Boolean,
                .MaxLength = 0,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }
        schema.Columns.Add(DistUsaSSL)

        ' Index 19 holds Porta as text of up to 50 characters, not as a number; its property
        ' passes the string through unchanged.
        Dim DistPorta As New TableSchema.TableColumn(schema) With
            {
                .ColumnName = "Porta",
                .DataType = DbType.AnsiString,
                .MaxLength = 50,
                .AutoIncrement = False,
                .IsNullable = True,
                .IsPrimaryKey = False,
                .IsForeignKey = False,
                .IsReadOnly = False
            }
        ' Last column added. Right after this the schema is assigned to BaseSchema and registered
        ' with the provider under the table name.
        schema.Columns.Add(DistPorta)

        '
        'Schema load
        BaseSchema = schema
		'
        'Add this TableSchema to the ClassSchemas
		DataService.Providers("SubSonicProviderEFA").AddSchema("EFA_ConfiguracaoDiversos", schema)
        End If        
    End Sub

	''' <summary>
	''' Returns a SubSonic Query bound to this table. Reading Schema here ensures the schema exists
	''' even if no instance has been constructed yet.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region
#Region "Props"
	
	''' <summary>
	''' Each XmlAttribute serialises the property as an attribute named after its column, the same
	''' name the Columns structure holds.
	''' </summary>
	<XmlAttribute("Pk_ConfiguracaoDiversos")> _
	Public Property Pk_ConfiguracaoDiversos As Int32
		Get
			' GetColumnValue(Of Int32) reads the value stored under the column name from Columns.
			' The key has no HasValue companion because the schema declares it non-nullable.
			Return MyBase.GetColumnValue(Of Int32)(Columns.Pk_ConfiguracaoDiversos)
		End Get
		
		Set(ByVal value As Int32)
			MyBase.SetColumnValue(Columns.Pk_ConfiguracaoDiversos, value)
		End Set
	End Property
	
	<XmlAttribute("AnoLectivo")> _
	Public Property AnoLectivo As Int32
		Get
			Return MyBase.GetColumnValue(Of Int32)(Columns.AnoLectivo)
		End Get
		
		Set(ByVal value As Int32)
			MyBase.SetColumnValue(Columns.AnoLectivo, value)
		End Set
	End Property
	
	<XmlAttribute("AnoLectivoActivo")> _
	Public Property AnoLectivoActivo As Int32
		Get
			Return MyBase.GetColumnValue(Of Int32)(Columns.AnoLectivoActivo)
		End Get
		
		Set(ByVal value As Int32)
			MyBase.SetColumnValue(Columns.AnoLectivoActivo, value)
		End Set
	End Property
	
	''' <summary>
	''' Nullable boolean column exposed as a plain Boolean. The setter always stores a definite True
	''' or False, so it cannot return the column to null; SumariosRegistoDiarioHasValue does that.
	''' </summary>
	<XmlAttribute("SumariosRegistoDiario")> _
	Public Property SumariosRegistoDiario As Boolean
		Get
			' Reads the column as Nullable(Of Boolean) and substitutes False when it is Nothing;
			' otherwise the nullable is converted to its Boolean. The value is read twice, once
			' for the null test and once for the result.
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.SumariosRegistoDiario) Is Nothing, False, MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.SumariosRegistoDiario))
		End Get
		
		Set(ByVal value As Boolean)
			MyBase.SetColumnValue(Columns.SumariosRegistoDiario, value)
		End Set
	End Property
	
	''' <summary>
	''' XmlIgnore keeps this derived flag out of XML output, since it is computed from the column
	''' and not stored in it.
	''' </summary>
	<XmlIgnore()> _
	Public Property SumariosRegistoDiarioHasValue As Boolean
		Get
			' True exactly when the stored value is not Nothing, whether that value is True or
			' False.
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.SumariosRegistoDiario) Is Nothing, False, True)
		End Get
		
		Set(ByVal value As Boolean)
			' False clears the column to null; True only ensures the column is non-null. Example:
			' with the column null, setting this to True stores False, after which
			' SumariosRegistoDiario reads False and this property reads True. With the column
			' already True, setting this to True changes nothing.
			Dim objSumariosRegistoDiario As Global.System.Nullable(Of Boolean) = MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.SumariosRegistoDiario)
			If value = False Then
				MyBase.SetColumnValue(Columns.SumariosRegistoDiario, Nothing)
			Else
				' The existing value was captured before any write, so a non-null value is kept
				' and not overwritten with False.
				If value = True And objSumariosRegistoDiario Is Nothing Then
					MyBase.SetColumnValue(Columns.SumariosRegistoDiario, False)
				End If
			End If
		End Set
	End Property
	
	''' <summary>
	''' Same nullable-boolean pattern as SumariosRegistoDiario: null reads as False, and
	''' UsaProgramaWingaHasValue tells null apart from an explicit False.
	''' </summary>
	<XmlAttribute("UsaProgramaWinga")> _
	Public Property UsaProgramaWinga As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaProgramaWinga) Is Nothing, False, MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaProgramaWinga))
		End Get
		
		Set(ByVal value As Boolean)
			MyBase.SetColumnValue(Columns.UsaProgramaWinga, value)
		End Set
	End Property
	
	''' <summary>
	''' Setting False clears UsaProgramaWinga to null; setting True stores False only if the column
	''' was null.
	''' </summary>
	<XmlIgnore()> _
	Public Property UsaProgramaWingaHasValue As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaProgramaWinga) Is Nothing, False, True)
		End Get
		
		Set(ByVal value As Boolean)
			Dim objUsaProgramaWinga As Global.System.Nullable(Of Boolean) = MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaProgramaWinga)
			If value = False Then
				MyBase.SetColumnValue(Columns.UsaProgramaWinga, Nothing)
			Else
				If value = True And objUsaProgramaWinga Is Nothing Then
					MyBase.SetColumnValue(Columns.UsaProgramaWinga, False)
				End If
			End If
		End Set
	End Property
	
	''' <summary>
	''' Same pattern. UsaProgramaGestReq and UsaProgramaGestReqP are separate columns (indices 5 and
	''' 6) with independent values and flags.
	''' </summary>
	<XmlAttribute("UsaProgramaGestReq")> _
	Public Property UsaProgramaGestReq As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaProgramaGestReq) Is Nothing, False, MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaProgramaGestReq))
		End Get
		
		Set(ByVal value As Boolean)
			MyBase.SetColumnValue(Columns.UsaProgramaGestReq, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property UsaProgramaGestReqHasValue As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaProgramaGestReq) Is Nothing, False, True)
		End Get
		
		Set(ByVal value As Boolean)
			Dim objUsaProgramaGestReq As Global.System.Nullable(Of Boolean) = MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaProgramaGestReq)
			If value = False Then
				MyBase.SetColumnValue(Columns.UsaProgramaGestReq, Nothing)
			Else
				If value = True And objUsaProgramaGestReq Is Nothing Then
					MyBase.SetColumnValue(Columns.UsaProgramaGestReq, False)
				End If
			End If
		End Set
	End Property
	
	<XmlAttribute("UsaProgramaGestReqP")> _
	Public Property UsaProgramaGestReqP As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaProgramaGestReqP) Is Nothing, False, MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaProgramaGestReqP))
		End Get
		
		Set(ByVal value As Boolean)
			MyBase.SetColumnValue(Columns.UsaProgramaGestReqP, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property UsaProgramaGestReqPHasValue As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaProgramaGestReqP) Is Nothing, False, True)
		End Get
		
		Set(ByVal value As Boolean)
			Dim objUsaProgramaGestReqP As Global.System.Nullable(Of Boolean) = MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaProgramaGestReqP)
			If value = False Then
				MyBase.SetColumnValue(Columns.UsaProgramaGestReqP, Nothing)
			Else
				If value = True And objUsaProgramaGestReqP Is Nothing Then
					MyBase.SetColumnValue(Columns.UsaProgramaGestReqP, False)
				End If
			End If
		End Set
	End Property
	
	''' <summary>
	''' String columns have no HasValue companion. The getter returns whatever GetColumnValue yields
	''' for the column, and the setter stores the string as given; the 200-character limit is
	''' declared only in the schema.
	''' </summary>
	<XmlAttribute("ServidorSMTP")> _
	Public Property ServidorSMTP As String
		Get
			Return MyBase.GetColumnValue(Of String)(Columns.ServidorSMTP)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetColumnValue(Columns.ServidorSMTP, value)
		End Set
	End Property
	
	<XmlAttribute("LoginSMTP")> _
	Public Property LoginSMTP As String
		Get
			Return MyBase.GetColumnValue(Of String)(Columns.LoginSMTP)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetColumnValue(Columns.LoginSMTP, value)
		End Set
	End Property
	
	''' <summary>
	''' Read and written through the same column accessors as the other string properties, with no
	''' transformation in this class.
	''' </summary>
	<XmlAttribute("PasswordSMTP")> _
	Public Property PasswordSMTP As String
		Get
			Return MyBase.GetColumnValue(Of String)(Columns.PasswordSMTP)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetColumnValue(Columns.PasswordSMTP, value)
		End Set
	End Property
	
	''' <summary>
	''' Nullable boolean, index 10; null reads as False, and UsaTemposSumarioHasValue reports
	''' whether a value is stored.
	''' </summary>
	<XmlAttribute("UsaTemposSumario")> _
	Public Property UsaTemposSumario As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaTemposSumario) Is Nothing, False, MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaTemposSumario))
		End Get
		
		Set(ByVal value As Boolean)
			MyBase.SetColumnValue(Columns.UsaTemposSumario, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property UsaTemposSumarioHasValue As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaTemposSumario) Is Nothing, False, True)
		End Get
		
		Set(ByVal value As Boolean)
			Dim objUsaTemposSumario As Global.System.Nullable(Of Boolean) = MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaTemposSumario)
			If value = False Then
				MyBase.SetColumnValue(Columns.UsaTemposSumario, Nothing)
			Else
				If value = True And objUsaTemposSumario Is Nothing Then
					MyBase.SetColumnValue(Columns.UsaTemposSumario, False)
				End If
			End If
		End Set
	End Property
	
	''' <summary>
	''' Nullable boolean, index 11, with the same null-as-False reading and HasValue companion.
	''' </summary>
	<XmlAttribute("UsaHorasSumario")> _
	Public Property UsaHorasSumario As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaHorasSumario) Is Nothing, False, MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaHorasSumario))
		End Get
		
		Set(ByVal value As Boolean)
			MyBase.SetColumnValue(Columns.UsaHorasSumario, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property UsaHorasSumarioHasValue As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaHorasSumario) Is Nothing, False, True)
		End Get
		
		Set(ByVal value As Boolean)
			Dim objUsaHorasSumario As Global.System.Nullable(Of Boolean) = MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaHorasSumario)
			If value = False Then
				MyBase.SetColumnValue(Columns.UsaHorasSumario, Nothing)
			Else
				If value = True And objUsaHorasSumario Is Nothing Then
					MyBase.SetColumnValue(Columns.UsaHorasSumario, False)
				End If
			End If
		End Set
	End Property
	
	''' <summary>
	''' Nullable boolean, index 12. The property is typed Boolean to match the schema's
	''' DbType.Boolean, and null reads as False.
	''' </summary>
	<XmlAttribute("NumOrdemTurma")> _
	Public Property NumOrdemTurma As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.NumOrdemTurma) Is Nothing, False, MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.NumOrdemTurma))
		End Get
		
		Set(ByVal value As Boolean)
			MyBase.SetColumnValue(Columns.NumOrdemTurma, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property NumOrdemTurmaHasValue As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.NumOrdemTurma) Is Nothing, False, True)
		End Get
		
		Set(ByVal value As Boolean)
			Dim objNumOrdemTurma As Global.System.Nullable(Of Boolean) = MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.NumOrdemTurma)
			If value = False Then
				MyBase.SetColumnValue(Columns.NumOrdemTurma, Nothing)
			Else
				If value = True And objNumOrdemTurma Is Nothing Then
					MyBase.SetColumnValue(Columns.NumOrdemTurma, False)
				End If
			End If
		End Set
	End Property
	
	''' <summary>
	''' Nullable boolean, index 13, following the same getter, setter and HasValue rules as the
	''' other boolean columns.
	''' </summary>
	<XmlAttribute("SumariosPorArea")> _
	Public Property SumariosPorArea As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.SumariosPorArea) Is Nothing, False, MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.SumariosPorArea))
		End Get
		
		Set(ByVal value As Boolean)
			MyBase.SetColumnValue(Columns.SumariosPorArea, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property SumariosPorAreaHasValue As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.SumariosPorArea) Is Nothing, False, True)
		End Get
		
		Set(ByVal value As Boolean)
			Dim objSumariosPorArea As Global.System.Nullable(Of Boolean) = MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.SumariosPorArea)
			If value = False Then
				MyBase.SetColumnValue(Columns.SumariosPorArea, Nothing)
			Else
				If value = True And objSumariosPorArea Is Nothing Then
					MyBase.SetColumnValue(Columns.SumariosPorArea, False)
				End If
			End If
		End Set
	End Property
	
	''' <summary>
	''' Nullable boolean, index 14; setting it always writes a non-null value, so only
	''' OrdenacaoAlfabeticaHasValue = False can clear it.
	''' </summary>
	<XmlAttribute("OrdenacaoAlfabetica")> _
	Public Property OrdenacaoAlfabetica As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.OrdenacaoAlfabetica) Is Nothing, False, MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.OrdenacaoAlfabetica))
		End Get
		
		Set(ByVal value As Boolean)
			MyBase.SetColumnValue(Columns.OrdenacaoAlfabetica, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property OrdenacaoAlfabeticaHasValue As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.OrdenacaoAlfabetica) Is Nothing, False, True)
		End Get
		
		Set(ByVal value As Boolean)
			Dim objOrdenacaoAlfabetica As Global.System.Nullable(Of Boolean) = MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.OrdenacaoAlfabetica)
			If value = False Then
				MyBase.SetColumnValue(Columns.OrdenacaoAlfabetica, Nothing)
			Else
				If value = True And objOrdenacaoAlfabetica Is Nothing Then
					MyBase.SetColumnValue(Columns.OrdenacaoAlfabetica, False)
				End If
			End If
		End Set
	End Property
	
	''' <summary>
	''' Text declared for up to 8000 characters. The property passes the text through without
	''' parsing or length checks.
	''' </summary>
	<XmlAttribute("GrelhaHoraria")> _
	Public Property GrelhaHoraria As String
		Get
			Return MyBase.GetColumnValue(Of String)(Columns.GrelhaHoraria)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetColumnValue(Columns.GrelhaHoraria, value)
		End Set
	End Property
	
	''' <summary>
	''' UsaGrelha follows the nullable-boolean pattern. It is a separate column from GrelhaHoraria,
	''' and nothing in this class ties one to the other.
	''' </summary>
	<XmlAttribute("UsaGrelha")> _
	Public Property UsaGrelha As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaGrelha) Is Nothing, False, MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaGrelha))
		End Get
		
		Set(ByVal value As Boolean)
			MyBase.SetColumnValue(Columns.UsaGrelha, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property UsaGrelhaHasValue As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaGrelha) Is Nothing, False, True)
		End Get
		
		Set(ByVal value As Boolean)
			Dim objUsaGrelha As Global.System.Nullable(Of Boolean) = MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaGrelha)
			If value = False Then
				MyBase.SetColumnValue(Columns.UsaGrelha, Nothing)
			Else
				If value = True And objUsaGrelha Is Nothing Then
					MyBase.SetColumnValue(Columns.UsaGrelha, False)
				End If
			End If
		End Set
	End Property
	
	''' <summary>
	''' Nullable integer exposed as Integer. A null column reads as 0, so a 0 alone cannot show
	''' whether a value was stored; check NumMimutosPorTempoHasValue for that.
	''' </summary>
	<XmlAttribute("NumMimutosPorTempo")> _
	Public Property NumMimutosPorTempo As Integer
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Int32))(Columns.NumMimutosPorTempo) Is Nothing, 0, MyBase.GetColumnValue(Of Global.System.Nullable(Of Int32))(Columns.NumMimutosPorTempo))
		End Get
		
		Set(ByVal value As Integer)
			MyBase.SetColumnValue(Columns.NumMimutosPorTempo, value)
		End Set		
	End Property
	
	<XmlIgnore()> _
	Public Property NumMimutosPorTempoHasValue As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Int32))(Columns.NumMimutosPorTempo) Is Nothing, False, True)
		End Get
		
		Set(ByVal value As Boolean)
			' Mirrors the boolean HasValue setters with 0 as the placeholder. False clears to
			' null; True on a null column stores 0; True on a column holding, say, 45 leaves 45 in
			' place.
			Dim objNumMimutosPorTempo As Global.System.Nullable(Of Integer) = MyBase.GetColumnValue(Of Global.System.Nullable(Of Integer))(Columns.NumMimutosPorTempo)
			If value = False Then
				MyBase.SetColumnValue(Columns.NumMimutosPorTempo, Nothing)
			Else
				If value = True And objNumMimutosPorTempo Is Nothing Then
					MyBase.SetColumnValue(Columns.NumMimutosPorTempo, 0)
				End If
			End If
		End Set
	End Property
	
	''' <summary>
	''' Nullable boolean, index 18; null reads as False, and UsaSSLHasValue separates null from
	''' False.
	''' </summary>
	<XmlAttribute("UsaSSL")> _
	Public Property UsaSSL As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaSSL) Is Nothing, False, MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaSSL))
		End Get
		
		Set(ByVal value As Boolean)
			MyBase.SetColumnValue(Columns.UsaSSL, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property UsaSSLHasValue As Boolean
		Get
			Return If(MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaSSL) Is Nothing, False, True)
		End Get
		
		Set(ByVal value As Boolean)
			Dim objUsaSSL As Global.System.Nullable(Of Boolean) = MyBase.GetColumnValue(Of Global.System.Nullable(Of Boolean))(Columns.UsaSSL)
			If value = False Then
				MyBase.SetColumnValue(Columns.UsaSSL, Nothing)
			Else
				If value = True And objUsaSSL Is Nothing Then
					MyBase.SetColumnValue(Columns.UsaSSL, False)
				End If
			End If
		End Set
	End Property
	
	''' <summary>
	''' Kept as a string to match the schema's AnsiString type.
	''' </summary>
	<XmlAttribute("Porta")> _
	Public Property Porta As String
		Get
			Return MyBase.GetColumnValue(Of String)(Columns.Porta)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetColumnValue(Columns.Porta, value)
		End Set
	End Property
	
#End Region
#Region "Shared Insert"
	'/// <summary>
    '/// Inserts a record, can be used with the Object Data Source
    '/// </summary>
    Public Shared Sub Insert(ByVal varAnoLectivo As Int32, ByVal varAnoLectivoActivo As Int32, ByVal varSumariosRegistoDiario As Boolean, ByVal varUsaProgramaWinga As Boolean, ByVal varUsaProgramaGestReq As Boolean, ByVal varUsaProgramaGestReqP As Boolean, ByVal varServidorSMTP As String, ByVal varLoginSMTP As String, ByVal varPasswordSMTP As String, ByVal varUsaTemposSumario As Boolean, ByVal varUsaHorasSumario As Boolean, ByVal varNumOrdemTurma As Boolean, ByVal varSumariosPorArea As Boolean, ByVal varOrdenacaoAlfabetica As Boolean, ByVal varGrelhaHoraria As String, ByVal varUsaGrelha As Boolean, ByVal varNumMimutosPorTempo As Int32, ByVal varUsaSSL As Boolean, ByVal varPorta As String)
		' Starts from the parameterless constructor, so the schema exists, defaults are applied
		' and the record is marked new. Every non-key column is then assigned from the arguments,
		' which means all nullable boolean columns and NumMimutosPorTempo are saved with non-null
		' values. The key is left for the database to generate.
		Dim item As New ConfiguracaoDiversos()		
		item.AnoLectivo = varAnoLectivo
		item.AnoLectivoActivo = varAnoLectivoActivo
		item.SumariosRegistoDiario = varSumariosRegistoDiario
		item.UsaProgramaWinga = varUsaProgramaWinga
		item.UsaProgramaGestReq = varUsaProgramaGestReq
		item.UsaProgramaGestReqP = varUsaProgramaGestReqP
		item.ServidorSMTP = varServidorSMTP
		item.LoginSMTP = varLoginSMTP
		item.PasswordSMTP = varPasswordSMTP
		item.UsaTemposSumario = varUsaTemposSumario
		item.UsaHorasSumario = varUsaHorasSumario
		item.NumOrdemTurma = varNumOrdemTurma
		item.SumariosPorArea = varSumariosPorArea
		item.OrdenacaoAlfabetica = varOrdenacaoAlfabetica
		item.GrelhaHoraria = varGrelhaHoraria
		item.UsaGrelha = varUsaGrelha
		item.NumMimutosPorTempo = varNumMimutosPorTempo
		item.UsaSSL = varUsaSSL
		item.Porta = varPorta

		' Save is passed a user name. Under ASP.NET it is the current request's user; otherwise it
		' is the identity of the current thread's principal.
		If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
	
#End Region
#Region "Shared Update"
    
    '    /// <summary>
    '    /// Updates a record, can be used with the Object Data Source
    '    '/// </summary>
    Public Shared Sub Update(ByVal varPk_ConfiguracaoDiversos As Int32, ByVal varAnoLectivo As Int32, ByVal varAnoLectivoActivo As Int32, ByVal varSumariosRegistoDiario As Boolean, ByVal varUsaProgramaWinga As Boolean, ByVal varUsaProgramaGestReq As Boolean, ByVal varUsaProgramaGestReqP As Boolean, ByVal varServidorSMTP As String, ByVal varLoginSMTP As String, ByVal varPasswordSMTP As String, ByVal varUsaTemposSumario As Boolean, ByVal varUsaHorasSumario As Boolean, ByVal varNumOrdemTurma As Boolean, ByVal varSumariosPorArea As Boolean, ByVal varOrdenacaoAlfabetica As Boolean, ByVal varGrelhaHoraria As String, ByVal varUsaGrelha As Boolean, ByVal varNumMimutosPorTempo As Int32, ByVal varUsaSSL As Boolean, ByVal varPorta As String)
		' Builds the record without loading it from the database. Every column, including the key,
		' comes from the arguments, so the saved row takes all its values from this call, and
		' nullable columns are written as non-null.
		Dim item As New ConfiguracaoDiversos()
		item.Pk_ConfiguracaoDiversos = varPk_ConfiguracaoDiversos
		item.AnoLectivo = varAnoLectivo
		item.AnoLectivoActivo = varAnoLectivoActivo
		item.SumariosRegistoDiario = varSumariosRegistoDiario
		item.UsaProgramaWinga = varUsaProgramaWinga
		item.UsaProgramaGestReq = varUsaProgramaGestReq
		item.UsaProgramaGestReqP = varUsaProgramaGestReqP
		item.ServidorSMTP = varServidorSMTP
		item.LoginSMTP = varLoginSMTP
		item.PasswordSMTP = varPasswordSMTP
		item.UsaTemposSumario = varUsaTemposSumario
		item.UsaHorasSumario = varUsaHorasSumario
		item.NumOrdemTurma = varNumOrdemTurma
		item.SumariosPorArea = varSumariosPorArea
		item.OrdenacaoAlfabetica = varOrdenacaoAlfabetica
		item.GrelhaHoraria = varGrelhaHoraria
		item.UsaGrelha = varUsaGrelha
		item.NumMimutosPorTempo = varNumMimutosPorTempo
		item.UsaSSL = varUsaSSL
		item.Porta = varPorta
		' The constructor marked the instance new. Clearing IsNew here makes Save update the row
		' identified by Pk_ConfiguracaoDiversos instead of inserting another one.
		item.IsNew = False

        ' Same identity choice as in Insert.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
	End Sub
	
    
#End Region
	
#Region "Typed Columns"
    
    ''' <summary>
    ''' The typed column accessors return column definitions by position, not by name, so each index
    ''' must match the Add order in GetTableSchema. For example, index 0 is Pk_ConfiguracaoDiversos
    ''' because it was added first. Reading Schema also builds the schema if needed.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ConfiguracaoDiversosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property AnoLectivoActivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property SumariosRegistoDiarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property UsaProgramaWingaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property UsaProgramaGestReqColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property UsaProgramaGestReqPColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property ServidorSMTPColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property LoginSMTPColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property PasswordSMTPColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property UsaTemposSumarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property UsaHorasSumarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property NumOrdemTurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property SumariosPorAreaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property OrdenacaoAlfabeticaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property GrelhaHorariaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property UsaGrelhaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property NumMimutosPorTempoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property UsaSSLColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property PortaColumn() As TableSchema.TableColumn
        Get
            ' Index 19 is the last column added, so this is the highest valid index for this
            ' table.
            Return Schema.Columns(19)
        End Get
    End Property
    
    
#End Region	

#Region "Columns Struct"
	''' <summary>
	''' Holds the column-name strings used by the property accessors, also usable as column names
	''' for LoadByParam. Each value must equal the ColumnName given in GetTableSchema, or lookups by
	''' name will not find the column.
	''' </summary>
	Public Structure Columns
		Dim x As Integer
		 ''' <summary>
		 ''' These are Shared fields, so they are used without creating an instance of the
		 ''' structure.
		 ''' </summary>
		 Public Shared Pk_ConfiguracaoDiversos As String = "Pk_ConfiguracaoDiversos"
		 Public Shared AnoLectivo As String = "AnoLectivo"
		 Public Shared AnoLectivoActivo As String = "AnoLectivoActivo"
		 Public Shared SumariosRegistoDiario As String = "SumariosRegistoDiario"
		 Public Shared UsaProgramaWinga As String = "UsaProgramaWinga"
		 Public Shared UsaProgramaGestReq As String = "UsaProgramaGestReq"
		 Public Shared UsaProgramaGestReqP As String = "UsaProgramaGestReqP"
		 Public Shared ServidorSMTP As String = "ServidorSMTP"
		 Public Shared LoginSMTP As String = "LoginSMTP"
		 Public Shared PasswordSMTP As String = "PasswordSMTP"
		 Public Shared UsaTemposSumario As String = "UsaTemposSumario"
		 Public Shared UsaHorasSumario As String = "UsaHorasSumario"
		 Public Shared NumOrdemTurma As String = "NumOrdemTurma"
		 Public Shared SumariosPorArea As String = "SumariosPorArea"
		 Public Shared OrdenacaoAlfabetica As String = "OrdenacaoAlfabetica"
		 Public Shared GrelhaHoraria As String = "GrelhaHoraria"
		 Public Shared UsaGrelha As String = "UsaGrelha"
		 Public Shared NumMimutosPorTempo As String = "NumMimutosPorTempo"
		 Public Shared UsaSSL As String = "UsaSSL"
		 Public Shared Porta As String = "Porta"
	End Structure
#End Region
End Class
#End Region
End Namespace
