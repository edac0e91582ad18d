' Maps one row of table dbo.Config, reached through the data provider registered as
' SubSonicProviderVencimentosP, to a SubSonic ActiveRecord object. GetTableSchema builds the
' 57-column table description once and registers it with that provider. Every constructor, the
' Schema property and CreateQuery pass through it first, so the column list exists before any
' default, load or query runs. Typed properties read and write values by the names held in the
' Columns structure, and HasValue companions expose null for the nullable numeric and Boolean
' columns. The shared Insert and Update fill a fresh instance from positional arguments and save
' it under the current user's name, and the ...Column properties return schema columns by their
' position in the build order.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' Every property reads and writes through the inherited GetColumnValue and SetColumnValue, so the
''' class declares no instance fields of its own. The Serializable and Xml attributes apply to the
''' typed properties below, not to any private storage.
''' </summary>
<Serializable()> _
Public Class Config
	Inherits ActiveRecord(Of Config)
#Region " Constructores "
	''' <summary>
	''' Blank new row. SetSQLProps runs first so the table description exists before the inherited
	''' SetDefaults applies defaults. MarkNew then flags the object so that a later Save takes the
	''' insert path.
	''' </summary>
	Public Sub New()
		SetSQLProps()
		InitSetDefaults()
		MarkNew()
	End Sub
	''' <summary>
	''' With False, no defaults are applied at all, not even the SetDefaults that the parameterless
	''' constructor runs. With True, the inherited ForceDefaults is used instead. In this schema
	''' TemWinga's "(0)" is the only DefaultSetting declared, so it is the only column that has a
	''' database default to apply.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
		SetSQLProps()
		If useDatabaseDefaults Then
			ForceDefaults()
		End If
		MarkNew()
	End Sub
	''' <summary>
	''' Lets the three constructors that want standard defaults share one call to the inherited
	''' SetDefaults; the Boolean constructor is the only one that bypasses it.
	''' </summary>
	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub
	''' <summary>
	''' Loads the row whose primary key, the auto-increment ID column, equals keyID. Defaults are
	''' applied first, and LoadByKey then replaces them with the stored row's values. The object is
	''' not marked new here, so a Save after loading goes down the update path.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub
	''' <summary>
	''' Loads by matching one arbitrary column. Pass a name from the Columns structure, for example
	''' Config.Columns.Id_Util, which holds "ID_Util": those strings are the exact names the schema
	''' was built with, and the property names sometimes differ in case.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName,columnValue)
	End Sub
#End Region

	''' <summary>
	''' Shared entry point that every constructor calls first. It only delegates to GetTableSchema,
	''' which returns at once after the first build, so repeated construction costs one flag check.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub

#Region " Schema and Query Accessor  "
	''' <summary>
	''' Lazy accessor. The first read builds and registers the schema through SetSQLProps, and later
	''' reads return the cached BaseSchema. CreateQuery and every ...Column property go through
	''' here, so they work even before any Config instance has been created.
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
	''' Builds the description of dbo.Config only while IsSchemaInitialized is False. Columns are
	''' added in a fixed order that acts as a contract. The ...Column properties read Schema.Columns
	''' by index, so inserting, removing or reordering a block here shifts every later index and
	''' silently returns the wrong column.
	''' </summary>
	Private Shared Sub GetTableSchema()
		If Not IsSchemaInitialized Then
			Dim columns As New TableSchema.TableColumnCollection()
			' The table is bound to the provider named SubSonicProviderVencimentosP. The same
			' literal is used again when the finished schema is registered below, so the two must
			' change together or the schema and the provider lookups would disagree.
			Dim schema As New TableSchema.Table("Config", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
			' The collection is attached before it is filled. Because it is the same object, each
			' columns.Add below lands directly in schema.Columns.
			schema.Columns = columns
			' Sets the owning database schema of the table to dbo.
			schema.SchemaName = "dbo"
			'columns
			Dim colvarPeriodo As New TableSchema.TableColumn(schema)
			' Index 0. Int16 with MaxLength 0, the setting every non-string column here uses. It
			' is nullable, so the Periodo property reports null as 0, and PeriodoHasValue is what
			' tells the two apart.
			colvarPeriodo.ColumnName = "Periodo"
			colvarPeriodo.DataType = DbType.Int16
			colvarPeriodo.MaxLength = 0
			colvarPeriodo.AutoIncrement = False
			colvarPeriodo.IsNullable = True
			colvarPeriodo.IsPrimaryKey = False
			colvarPeriodo.IsForeignKey = False
			colvarPeriodo.IsReadOnly = False
			columns.Add(colvarPeriodo)
			Dim colvarAnoLectivo As New TableSchema.TableColumn(schema)
			' Index 1. Also Int16, so the Short property and the column both cap at 32767; a
			' larger year-like number cannot be passed to the setter at all.
			colvarAnoLectivo.ColumnName = "AnoLectivo"
			colvarAnoLectivo.DataType = DbType.Int16
			colvarAnoLectivo.MaxLength = 0
			colvarAnoLectivo.AutoIncrement = False
			colvarAnoLectivo.IsNullable = True
			colvarAnoLectivo.IsPrimaryKey = False
			colvarAnoLectivo.IsForeignKey = False
			colvarAnoLectivo.IsReadOnly = False
			columns.Add(colvarAnoLectivo)
			Dim colvarId_Util As New TableSchema.TableColumn(schema)
			' Index 2. The database spelling is ID_Util, while the property and the Columns field
			' are spelled Id_Util; only the database spelling is ever handed to the column
			' accessors.
			colvarId_Util.ColumnName = "ID_Util"
			colvarId_Util.DataType = DbType.Int32
			colvarId_Util.MaxLength = 0
			colvarId_Util.AutoIncrement = False
			colvarId_Util.IsNullable = True
			colvarId_Util.IsPrimaryKey = False
			colvarId_Util.IsForeignKey = False
			colvarId_Util.IsReadOnly = False
			columns.Add(colvarId_Util)
			Dim colvarImpA4 As New TableSchema.TableColumn(schema)
			' Index 3. DbType.String is the Unicode string type, and MaxLength 100 records the
			' column width; the property setter does not trim or check the length itself.
			colvarImpA4.ColumnName = "ImpA4"
			colvarImpA4.DataType = DbType.String
			colvarImpA4.MaxLength = 100
			colvarImpA4.AutoIncrement = False
			colvarImpA4.IsNullable = True
			colvarImpA4.IsPrimaryKey = False
			colvarImpA4.IsForeignKey = False
			colvarImpA4.IsReadOnly = False
			columns.Add(colvarImpA4)
			Dim colvarDrvA4 As New TableSchema.TableColumn(schema)
			' Index 4, Unicode string of width 50.
			colvarDrvA4.ColumnName = "DrvA4"
			colvarDrvA4.DataType = DbType.String
			colvarDrvA4.MaxLength = 50
			colvarDrvA4.AutoIncrement = False
			colvarDrvA4.IsNullable = True
			colvarDrvA4.IsPrimaryKey = False
			colvarDrvA4.IsForeignKey = False
			colvarDrvA4.IsReadOnly = False
			columns.Add(colvarDrvA4)
			Dim colvarPortA4 As New TableSchema.TableColumn(schema)
			' Index 5, Unicode string of width 50.
			colvarPortA4.ColumnName = "PortA4"
			colvarPortA4.DataType = DbType.String
			colvarPortA4.MaxLength = 50
			colvarPortA4.AutoIncrement = False
			colvarPortA4.IsNullable = True
			colvarPortA4.IsPrimaryKey = False
			colvarPortA4.IsForeignKey = False
			colvarPortA4.IsReadOnly = False
			columns.Add(colvarPortA4)
			Dim colvarImpA3 As New TableSchema.TableColumn(schema)
			' Index 6. The three A3 blocks repeat the A4 triple with the same widths: 100, then 50
			' and 50.
			colvarImpA3.ColumnName = "ImpA3"
			colvarImpA3.DataType = DbType.String
			colvarImpA3.MaxLength = 100
			colvarImpA3.AutoIncrement = False
			colvarImpA3.IsNullable = True
			colvarImpA3.IsPrimaryKey = False
			colvarImpA3.IsForeignKey = False
			colvarImpA3.IsReadOnly = False
			columns.Add(colvarImpA3)
			Dim colvarDrvA3 As New TableSchema.TableColumn(schema)
			colvarDrvA3.ColumnName = "DrvA3"
			colvarDrvA3.DataType = DbType.String
			colvarDrvA3.MaxLength = 50
			colvarDrvA3.AutoIncrement = False
			colvarDrvA3.IsNullable = True
			colvarDrvA3.IsPrimaryKey = False
			colvarDrvA3.IsForeignKey = False
			colvarDrvA3.IsReadOnly = False
			columns.Add(colvarDrvA3)
			Dim colvarPortA3 As New TableSchema.TableColumn(schema)
			colvarPortA3.ColumnName = "PortA3"
			colvarPortA3.DataType = DbType.String
			colvarPortA3.MaxLength = 50
			colvarPortA3.AutoIncrement = False
			colvarPortA3.IsNullable = True
			colvarPortA3.IsPrimaryKey = False
			colvarPortA3.IsForeignKey = False
			colvarPortA3.IsReadOnly = False
			columns.Add(colvarPortA3)
			Dim colvarId_Posto As New TableSchema.TableColumn(schema)
			' Index 9. Int32 and nullable, read through Id_Posto with 0 standing in for null.
			colvarId_Posto.ColumnName = "ID_Posto"
			colvarId_Posto.DataType = DbType.Int32
			colvarId_Posto.MaxLength = 0
			colvarId_Posto.AutoIncrement = False
			colvarId_Posto.IsNullable = True
			colvarId_Posto.IsPrimaryKey = False
			colvarId_Posto.IsForeignKey = False
			colvarId_Posto.IsReadOnly = False
			columns.Add(colvarId_Posto)
			Dim colvarNome As New TableSchema.TableColumn(schema)
			' Index 10, Unicode string of width 50.
			colvarNome.ColumnName = "Nome"
			colvarNome.DataType = DbType.String
			colvarNome.MaxLength = 50
			colvarNome.AutoIncrement = False
			colvarNome.IsNullable = True
			colvarNome.IsPrimaryKey = False
			colvarNome.IsForeignKey = False
			colvarNome.IsReadOnly = False
			columns.Add(colvarNome)
			Dim colvarDescr As New TableSchema.TableColumn(schema)
			' Index 11, Unicode string of width 150.
			colvarDescr.ColumnName = "Descr"
			colvarDescr.DataType = DbType.String
			colvarDescr.MaxLength = 150
			colvarDescr.AutoIncrement = False
			colvarDescr.IsNullable = True
			colvarDescr.IsPrimaryKey = False
			colvarDescr.IsForeignKey = False
			colvarDescr.IsReadOnly = False
			columns.Add(colvarDescr)
			Dim colvarRede As New TableSchema.TableColumn(schema)
			' Index 12. Rede is one of only three non-nullable columns, together with TemWinga and
			' ID. For that reason its property reads a plain Boolean and has no HasValue
			' companion.
			colvarRede.ColumnName = "Rede"
			colvarRede.DataType = DbType.Boolean
			colvarRede.MaxLength = 0
			colvarRede.AutoIncrement = False
			colvarRede.IsNullable = False
			colvarRede.IsPrimaryKey = False
			colvarRede.IsForeignKey = False
			colvarRede.IsReadOnly = False
			columns.Add(colvarRede)
			Dim colvarPathServer As New TableSchema.TableColumn(schema)
			' Index 13, Unicode string of width 200, the widest DbType.String column in the table.
			colvarPathServer.ColumnName = "PathServer"
			colvarPathServer.DataType = DbType.String
			colvarPathServer.MaxLength = 200
			colvarPathServer.AutoIncrement = False
			colvarPathServer.IsNullable = True
			colvarPathServer.IsPrimaryKey = False
			colvarPathServer.IsForeignKey = False
			colvarPathServer.IsReadOnly = False
			columns.Add(colvarPathServer)
			Dim colvarTempoAlt As New TableSchema.TableColumn(schema)
			' Index 14. Int32 and nullable; TempoAltHasValue distinguishes a stored 0 from null.
			colvarTempoAlt.ColumnName = "TempoAlt"
			colvarTempoAlt.DataType = DbType.Int32
			colvarTempoAlt.MaxLength = 0
			colvarTempoAlt.AutoIncrement = False
			colvarTempoAlt.IsNullable = True
			colvarTempoAlt.IsPrimaryKey = False
			colvarTempoAlt.IsForeignKey = False
			colvarTempoAlt.IsReadOnly = False
			columns.Add(colvarTempoAlt)
			Dim colvarUltimoLogin As New TableSchema.TableColumn(schema)
			' Index 15. Held as a Unicode string of at most 25 characters rather than as a date
			' type, so no date conversion happens anywhere in this class.
			colvarUltimoLogin.ColumnName = "UltimoLogin"
			colvarUltimoLogin.DataType = DbType.String
			colvarUltimoLogin.MaxLength = 25
			colvarUltimoLogin.AutoIncrement = False
			colvarUltimoLogin.IsNullable = True
			colvarUltimoLogin.IsPrimaryKey = False
			colvarUltimoLogin.IsForeignKey = False
			colvarUltimoLogin.IsReadOnly = False
			columns.Add(colvarUltimoLogin)
			Dim colvarPathActua As New TableSchema.TableColumn(schema)
			' Index 16, the first DbType.AnsiString column, which is a non-Unicode string. From
			' here on, most text columns use AnsiString, typically with width 255.
			colvarPathActua.ColumnName = "PathActua"
			colvarPathActua.DataType = DbType.AnsiString
			colvarPathActua.MaxLength = 255
			colvarPathActua.AutoIncrement = False
			colvarPathActua.IsNullable = True
			colvarPathActua.IsPrimaryKey = False
			colvarPathActua.IsForeignKey = False
			colvarPathActua.IsReadOnly = False
			columns.Add(colvarPathActua)
			Dim colvarLoginActua As New TableSchema.TableColumn(schema)
			colvarLoginActua.ColumnName = "LoginActua"
			colvarLoginActua.DataType = DbType.AnsiString
			colvarLoginActua.MaxLength = 255
			colvarLoginActua.AutoIncrement = False
			colvarLoginActua.IsNullable = True
			colvarLoginActua.IsPrimaryKey = False
			colvarLoginActua.IsForeignKey = False
			colvarLoginActua.IsReadOnly = False
			columns.Add(colvarLoginActua)
			Dim colvarPasswordActua As New TableSchema.TableColumn(schema)
			colvarPasswordActua.ColumnName = "PasswordActua"
			colvarPasswordActua.DataType = DbType.AnsiString
			colvarPasswordActua.MaxLength = 255
			colvarPasswordActua.AutoIncrement = False
			colvarPasswordActua.IsNullable = True
			colvarPasswordActua.IsPrimaryKey = False
			colvarPasswordActua.IsForeignKey = False
			colvarPasswordActua.IsReadOnly = False
			columns.Add(colvarPasswordActua)
			Dim colvarBackupActua As New TableSchema.TableColumn(schema)
			colvarBackupActua.ColumnName = "BackupActua"
			colvarBackupActua.DataType = DbType.AnsiString
			colvarBackupActua.MaxLength = 255
			colvarBackupActua.AutoIncrement = False
			colvarBackupActua.IsNullable = True
			colvarBackupActua.IsPrimaryKey = False
			colvarBackupActua.IsForeignKey = False
			colvarBackupActua.IsReadOnly = False
			columns.Add(colvarBackupActua)
			Dim colvarDeferimentoEletronico As New TableSchema.TableColumn(schema)
			' Index 20, the first nullable Boolean. Its property reads null as False.
			colvarDeferimentoEletronico.ColumnName = "DeferimentoEletronico"
			colvarDeferimentoEletronico.DataType = DbType.Boolean
			colvarDeferimentoEletronico.MaxLength = 0
			colvarDeferimentoEletronico.AutoIncrement = False
			colvarDeferimentoEletronico.IsNullable = True
			colvarDeferimentoEletronico.IsPrimaryKey = False
			colvarDeferimentoEletronico.IsForeignKey = False
			colvarDeferimentoEletronico.IsReadOnly = False
			columns.Add(colvarDeferimentoEletronico)
			Dim colvarSmtp As New TableSchema.TableColumn(schema)
			' Index 21. The database name is upper-case SMTP, while the property is Smtp;
			' Columns.Smtp holds "SMTP".
			colvarSmtp.ColumnName = "SMTP"
			colvarSmtp.DataType = DbType.AnsiString
			colvarSmtp.MaxLength = 255
			colvarSmtp.AutoIncrement = False
			colvarSmtp.IsNullable = True
			colvarSmtp.IsPrimaryKey = False
			colvarSmtp.IsForeignKey = False
			colvarSmtp.IsReadOnly = False
			columns.Add(colvarSmtp)
			Dim colvarLoginContaMail As New TableSchema.TableColumn(schema)
			colvarLoginContaMail.ColumnName = "LoginContaMail"
			colvarLoginContaMail.DataType = DbType.AnsiString
			colvarLoginContaMail.MaxLength = 255
			colvarLoginContaMail.AutoIncrement = False
			colvarLoginContaMail.IsNullable = True
			colvarLoginContaMail.IsPrimaryKey = False
			colvarLoginContaMail.IsForeignKey = False
			colvarLoginContaMail.IsReadOnly = False
			columns.Add(colvarLoginContaMail)
			Dim colvarPasswContaMail As New TableSchema.TableColumn(schema)
			colvarPasswContaMail.ColumnName = "PasswContaMail"
			colvarPasswContaMail.DataType = DbType.AnsiString
			colvarPasswContaMail.MaxLength = 255
			colvarPasswContaMail.AutoIncrement = False
			colvarPasswContaMail.IsNullable = True
			colvarPasswContaMail.IsPrimaryKey = False
			colvarPasswContaMail.IsForeignKey = False
			colvarPasswContaMail.IsReadOnly = False
			columns.Add(colvarPasswContaMail)
			Dim colvarAutenticacaoMail As New TableSchema.TableColumn(schema)
			' Index 24, a nullable Boolean.
			colvarAutenticacaoMail.ColumnName = "AutenticacaoMail"
			colvarAutenticacaoMail.DataType = DbType.Boolean
			colvarAutenticacaoMail.MaxLength = 0
			colvarAutenticacaoMail.AutoIncrement = False
			colvarAutenticacaoMail.IsNullable = True
			colvarAutenticacaoMail.IsPrimaryKey = False
			colvarAutenticacaoMail.IsForeignKey = False
			colvarAutenticacaoMail.IsReadOnly = False
			columns.Add(colvarAutenticacaoMail)
			Dim colvarTemWinga As New TableSchema.TableColumn(schema)
			' Index 25, declared with IsNullable False like Rede.
			colvarTemWinga.ColumnName = "TemWinga"
			colvarTemWinga.DataType = DbType.Boolean
			colvarTemWinga.MaxLength = 0
			colvarTemWinga.AutoIncrement = False
			colvarTemWinga.IsNullable = False
			colvarTemWinga.IsPrimaryKey = False
			colvarTemWinga.IsForeignKey = False
			colvarTemWinga.IsReadOnly = False
			' The only DefaultSetting in this schema. It is stored as the literal text (0) and is
			' what the Boolean constructor's ForceDefaults path can draw on.
			colvarTemWinga.DefaultSetting = "(0)"
			columns.Add(colvarTemWinga)
			Dim colvarServidorWinGA As New TableSchema.TableColumn(schema)
			' Index 26, AnsiString of width 50.
			colvarServidorWinGA.ColumnName = "ServidorWinGA"
			colvarServidorWinGA.DataType = DbType.AnsiString
			colvarServidorWinGA.MaxLength = 50
			colvarServidorWinGA.AutoIncrement = False
			colvarServidorWinGA.IsNullable = True
			colvarServidorWinGA.IsPrimaryKey = False
			colvarServidorWinGA.IsForeignKey = False
			colvarServidorWinGA.IsReadOnly = False
			columns.Add(colvarServidorWinGA)
			Dim colvarTemProfissional As New TableSchema.TableColumn(schema)
			' Index 27. Unlike TemWinga, this one is nullable, which is why TemProfissional gets a
			' HasValue companion and TemWinga does not.
			colvarTemProfissional.ColumnName = "TemProfissional"
			colvarTemProfissional.DataType = DbType.Boolean
			colvarTemProfissional.MaxLength = 0
			colvarTemProfissional.AutoIncrement = False
			colvarTemProfissional.IsNullable = True
			colvarTemProfissional.IsPrimaryKey = False
			colvarTemProfissional.IsForeignKey = False
			colvarTemProfissional.IsReadOnly = False
			columns.Add(colvarTemProfissional)
			Dim colvarServidorProfissional As New TableSchema.TableColumn(schema)
			colvarServidorProfissional.ColumnName = "ServidorProfissional"
			colvarServidorProfissional.DataType = DbType.AnsiString
			colvarServidorProfissional.MaxLength = 255
			colvarServidorProfissional.AutoIncrement = False
			colvarServidorProfissional.IsNullable = True
			colvarServidorProfissional.IsPrimaryKey = False
			colvarServidorProfissional.IsForeignKey = False
			colvarServidorProfissional.IsReadOnly = False
			columns.Add(colvarServidorProfissional)
			Dim colvarRecibosVencComNumeracao As New TableSchema.TableColumn(schema)
			' Index 29, the first of five consecutive nullable Boolean RecibosVenc columns,
			' running through index 33.
			colvarRecibosVencComNumeracao.ColumnName = "RecibosVencComNumeracao"
			colvarRecibosVencComNumeracao.DataType = DbType.Boolean
			colvarRecibosVencComNumeracao.MaxLength = 0
			colvarRecibosVencComNumeracao.AutoIncrement = False
			colvarRecibosVencComNumeracao.IsNullable = True
			colvarRecibosVencComNumeracao.IsPrimaryKey = False
			colvarRecibosVencComNumeracao.IsForeignKey = False
			colvarRecibosVencComNumeracao.IsReadOnly = False
			columns.Add(colvarRecibosVencComNumeracao)
			Dim colvarRecibosVencRemuneracaoUnica As New TableSchema.TableColumn(schema)
			colvarRecibosVencRemuneracaoUnica.ColumnName = "RecibosVencRemuneracaoUnica"
			colvarRecibosVencRemuneracaoUnica.DataType = DbType.Boolean
			colvarRecibosVencRemuneracaoUnica.MaxLength = 0
			colvarRecibosVencRemuneracaoUnica.AutoIncrement = False
			colvarRecibosVencRemuneracaoUnica.IsNullable = True
			colvarRecibosVencRemuneracaoUnica.IsPrimaryKey = False
			colvarRecibosVencRemuneracaoUnica.IsForeignKey = False
			colvarRecibosVencRemuneracaoUnica.IsReadOnly = False
			columns.Add(colvarRecibosVencRemuneracaoUnica)
			Dim colvarRecibosVencComHoras As New TableSchema.TableColumn(schema)
			colvarRecibosVencComHoras.ColumnName = "RecibosVencComHoras"
			colvarRecibosVencComHoras.DataType = DbType.Boolean
			colvarRecibosVencComHoras.MaxLength = 0
			colvarRecibosVencComHoras.AutoIncrement = False
			colvarRecibosVencComHoras.IsNullable = True
			colvarRecibosVencComHoras.IsPrimaryKey = False
			colvarRecibosVencComHoras.IsForeignKey = False
			colvarRecibosVencComHoras.IsReadOnly = False
			columns.Add(colvarRecibosVencComHoras)
			Dim colvarRecibosVencSeparaSFN As New TableSchema.TableColumn(schema)
			colvarRecibosVencSeparaSFN.ColumnName = "RecibosVencSeparaSFN"
			colvarRecibosVencSeparaSFN.DataType = DbType.Boolean
			colvarRecibosVencSeparaSFN.MaxLength = 0
			colvarRecibosVencSeparaSFN.AutoIncrement = False
			colvarRecibosVencSeparaSFN.IsNullable = True
			colvarRecibosVencSeparaSFN.IsPrimaryKey = False
			colvarRecibosVencSeparaSFN.IsForeignKey = False
			colvarRecibosVencSeparaSFN.IsReadOnly = False
			columns.Add(colvarRecibosVencSeparaSFN)
			Dim colvarRecibosVencMostraCCT As New TableSchema.TableColumn(schema)
			colvarRecibosVencMostraCCT.ColumnName = "RecibosVencMostraCCT"
			colvarRecibosVencMostraCCT.DataType = DbType.Boolean
			colvarRecibosVencMostraCCT.MaxLength = 0
			colvarRecibosVencMostraCCT.AutoIncrement = False
			colvarRecibosVencMostraCCT.IsNullable = True
			colvarRecibosVencMostraCCT.IsPrimaryKey = False
			colvarRecibosVencMostraCCT.IsForeignKey = False
			colvarRecibosVencMostraCCT.IsReadOnly = False
			columns.Add(colvarRecibosVencMostraCCT)
			Dim colvarNomeBDProfissional As New TableSchema.TableColumn(schema)
			' Index 34, the first of four AnsiString columns of width 100, running through index
			' 37.
			colvarNomeBDProfissional.ColumnName = "NomeBDProfissional"
			colvarNomeBDProfissional.DataType = DbType.AnsiString
			colvarNomeBDProfissional.MaxLength = 100
			colvarNomeBDProfissional.AutoIncrement = False
			colvarNomeBDProfissional.IsNullable = True
			colvarNomeBDProfissional.IsPrimaryKey = False
			colvarNomeBDProfissional.IsForeignKey = False
			colvarNomeBDProfissional.IsReadOnly = False
			columns.Add(colvarNomeBDProfissional)
			Dim colvarNomeBDAlunos As New TableSchema.TableColumn(schema)
			colvarNomeBDAlunos.ColumnName = "NomeBDAlunos"
			colvarNomeBDAlunos.DataType = DbType.AnsiString
			colvarNomeBDAlunos.MaxLength = 100
			colvarNomeBDAlunos.AutoIncrement = False
			colvarNomeBDAlunos.IsNullable = True
			colvarNomeBDAlunos.IsPrimaryKey = False
			colvarNomeBDAlunos.IsForeignKey = False
			colvarNomeBDAlunos.IsReadOnly = False
			columns.Add(colvarNomeBDAlunos)
			Dim colvarNomeBDIdent As New TableSchema.TableColumn(schema)
			colvarNomeBDIdent.ColumnName = "NomeBDIdent"
			colvarNomeBDIdent.DataType = DbType.AnsiString
			colvarNomeBDIdent.MaxLength = 100
			colvarNomeBDIdent.AutoIncrement = False
			colvarNomeBDIdent.IsNullable = True
			colvarNomeBDIdent.IsPrimaryKey = False
			colvarNomeBDIdent.IsForeignKey = False
			colvarNomeBDIdent.IsReadOnly = False
			columns.Add(colvarNomeBDIdent)
			Dim colvarNomeBDMISI As New TableSchema.TableColumn(schema)
			colvarNomeBDMISI.ColumnName = "NomeBDMISI"
			colvarNomeBDMISI.DataType = DbType.AnsiString
			colvarNomeBDMISI.MaxLength = 100
			colvarNomeBDMISI.AutoIncrement = False
			colvarNomeBDMISI.IsNullable = True
			colvarNomeBDMISI.IsPrimaryKey = False
			colvarNomeBDMISI.IsForeignKey = False
			colvarNomeBDMISI.IsReadOnly = False
			columns.Add(colvarNomeBDMISI)
			Dim colvarId As New TableSchema.TableColumn(schema)
			' Index 38. The key sits in the middle of the order rather than first, which is why
			' IdColumn reads position 38.
			colvarId.ColumnName = "ID"
			colvarId.DataType = DbType.Int32
			colvarId.MaxLength = 0
			' AutoIncrement means the database assigns the value, which is why Insert takes no ID
			' argument.
			colvarId.AutoIncrement = True
			colvarId.IsNullable = False
			' The only primary-key column. LoadByKey and the update path of Save identify the row
			' by this value alone.
			colvarId.IsPrimaryKey = True
			colvarId.IsForeignKey = False
			colvarId.IsReadOnly = False
			columns.Add(colvarId)
			Dim colvarPortaEmail As New TableSchema.TableColumn(schema)
			' Index 39. Stored as AnsiString of width 50, so its property is a String; any numeric
			' conversion is left to callers.
			colvarPortaEmail.ColumnName = "PortaEmail"
			colvarPortaEmail.DataType = DbType.AnsiString
			colvarPortaEmail.MaxLength = 50
			colvarPortaEmail.AutoIncrement = False
			colvarPortaEmail.IsNullable = True
			colvarPortaEmail.IsPrimaryKey = False
			colvarPortaEmail.IsForeignKey = False
			colvarPortaEmail.IsReadOnly = False
			columns.Add(colvarPortaEmail)
			Dim colvarRecibosVencSitFiscal As New TableSchema.TableColumn(schema)
			' Index 40, a nullable Boolean.
			colvarRecibosVencSitFiscal.ColumnName = "RecibosVencSitFiscal"
			colvarRecibosVencSitFiscal.DataType = DbType.Boolean
			colvarRecibosVencSitFiscal.MaxLength = 0
			colvarRecibosVencSitFiscal.AutoIncrement = False
			colvarRecibosVencSitFiscal.IsNullable = True
			colvarRecibosVencSitFiscal.IsPrimaryKey = False
			colvarRecibosVencSitFiscal.IsForeignKey = False
			colvarRecibosVencSitFiscal.IsReadOnly = False
			columns.Add(colvarRecibosVencSitFiscal)
			Dim colvarWebServerSige3 As New TableSchema.TableColumn(schema)
			' Index 41, AnsiString of width 200.
			colvarWebServerSige3.ColumnName = "WebServerSige3"
			colvarWebServerSige3.DataType = DbType.AnsiString
			colvarWebServerSige3.MaxLength = 200
			colvarWebServerSige3.AutoIncrement = False
			colvarWebServerSige3.IsNullable = True
			colvarWebServerSige3.IsPrimaryKey = False
			colvarWebServerSige3.IsForeignKey = False
			colvarWebServerSige3.IsReadOnly = False
			columns.Add(colvarWebServerSige3)
			Dim colvarPortalUnicardSIGE As New TableSchema.TableColumn(schema)
			colvarPortalUnicardSIGE.ColumnName = "PortalUnicardSIGE"
			colvarPortalUnicardSIGE.DataType = DbType.AnsiString
			colvarPortalUnicardSIGE.MaxLength = 200
			colvarPortalUnicardSIGE.AutoIncrement = False
			colvarPortalUnicardSIGE.IsNullable = True
			colvarPortalUnicardSIGE.IsPrimaryKey = False
			colvarPortalUnicardSIGE.IsForeignKey = False
			colvarPortalUnicardSIGE.IsReadOnly = False
			columns.Add(colvarPortalUnicardSIGE)
			Dim colvarPrefixoProcessoExpSige As New TableSchema.TableColumn(schema)
			' Index 43, AnsiString of width 50.
			colvarPrefixoProcessoExpSige.ColumnName = "PrefixoProcessoExpSige"
			colvarPrefixoProcessoExpSige.DataType = DbType.AnsiString
			colvarPrefixoProcessoExpSige.MaxLength = 50
			colvarPrefixoProcessoExpSige.AutoIncrement = False
			colvarPrefixoProcessoExpSige.IsNullable = True
			colvarPrefixoProcessoExpSige.IsPrimaryKey = False
			colvarPrefixoProcessoExpSige.IsForeignKey = False
			colvarPrefixoProcessoExpSige.IsReadOnly = False
			columns.Add(colvarPrefixoProcessoExpSige)
			Dim colvarRecibosVencMostraSempreSR As New TableSchema.TableColumn(schema)
			colvarRecibosVencMostraSempreSR.ColumnName = "RecibosVencMostraSempreSR"
			colvarRecibosVencMostraSempreSR.DataType = DbType.Boolean
			colvarRecibosVencMostraSempreSR.MaxLength = 0
			colvarRecibosVencMostraSempreSR.AutoIncrement = False
			colvarRecibosVencMostraSempreSR.IsNullable = True
			colvarRecibosVencMostraSempreSR.IsPrimaryKey = False
			colvarRecibosVencMostraSempreSR.IsForeignKey = False
			colvarRecibosVencMostraSempreSR.IsReadOnly = False
			columns.Add(colvarRecibosVencMostraSempreSR)
			Dim colvarComunFaltaGestorSupervisor As New TableSchema.TableColumn(schema)
			colvarComunFaltaGestorSupervisor.ColumnName = "ComunFaltaGestorSupervisor"
			colvarComunFaltaGestorSupervisor.DataType = DbType.Boolean
			colvarComunFaltaGestorSupervisor.MaxLength = 0
			colvarComunFaltaGestorSupervisor.AutoIncrement = False
			colvarComunFaltaGestorSupervisor.IsNullable = True
			colvarComunFaltaGestorSupervisor.IsPrimaryKey = False
			colvarComunFaltaGestorSupervisor.IsForeignKey = False
			colvarComunFaltaGestorSupervisor.IsReadOnly = False
			columns.Add(colvarComunFaltaGestorSupervisor)
			Dim colvarEmailsParaComunicacaoFaltas As New TableSchema.TableColumn(schema)
			' Index 46. A single AnsiString column, so the whole value has to fit within 255
			' characters.
			colvarEmailsParaComunicacaoFaltas.ColumnName = "EmailsParaComunicacaoFaltas"
			colvarEmailsParaComunicacaoFaltas.DataType = DbType.AnsiString
			colvarEmailsParaComunicacaoFaltas.MaxLength = 255
			colvarEmailsParaComunicacaoFaltas.AutoIncrement = False
			colvarEmailsParaComunicacaoFaltas.IsNullable = True
			colvarEmailsParaComunicacaoFaltas.IsPrimaryKey = False
			colvarEmailsParaComunicacaoFaltas.IsForeignKey = False
			colvarEmailsParaComunicacaoFaltas.IsReadOnly = False
			columns.Add(colvarEmailsParaComunicacaoFaltas)
			Dim colvarUtilizaGestaoProcessos As New TableSchema.TableColumn(schema)
			colvarUtilizaGestaoProcessos.ColumnName = "UtilizaGestaoProcessos"
			colvarUtilizaGestaoProcessos.DataType = DbType.Boolean
			colvarUtilizaGestaoProcessos.MaxLength = 0
			colvarUtilizaGestaoProcessos.AutoIncrement = False
			colvarUtilizaGestaoProcessos.IsNullable = True
			colvarUtilizaGestaoProcessos.IsPrimaryKey = False
			colvarUtilizaGestaoProcessos.IsForeignKey = False
			colvarUtilizaGestaoProcessos.IsReadOnly = False
			columns.Add(colvarUtilizaGestaoProcessos)
			Dim colvarToleranciaControloAcessosSige As New TableSchema.TableColumn(schema)
			' Index 48. Int32 and nullable; a null reads as 0 through its property.
			colvarToleranciaControloAcessosSige.ColumnName = "ToleranciaControloAcessosSige"
			colvarToleranciaControloAcessosSige.DataType = DbType.Int32
			colvarToleranciaControloAcessosSige.MaxLength = 0
			colvarToleranciaControloAcessosSige.AutoIncrement = False
			colvarToleranciaControloAcessosSige.IsNullable = True
			colvarToleranciaControloAcessosSige.IsPrimaryKey = False
			colvarToleranciaControloAcessosSige.IsForeignKey = False
			colvarToleranciaControloAcessosSige.IsReadOnly = False
			columns.Add(colvarToleranciaControloAcessosSige)
			Dim colvarDispMenuPedidoFaltas As New TableSchema.TableColumn(schema)
			' Index 49, the first of three nullable Boolean DispMenu columns, running through
			' index 51.
			colvarDispMenuPedidoFaltas.ColumnName = "DispMenuPedidoFaltas"
			colvarDispMenuPedidoFaltas.DataType = DbType.Boolean
			colvarDispMenuPedidoFaltas.MaxLength = 0
			colvarDispMenuPedidoFaltas.AutoIncrement = False
			colvarDispMenuPedidoFaltas.IsNullable = True
			colvarDispMenuPedidoFaltas.IsPrimaryKey = False
			colvarDispMenuPedidoFaltas.IsForeignKey = False
			colvarDispMenuPedidoFaltas.IsReadOnly = False
			columns.Add(colvarDispMenuPedidoFaltas)
			Dim colvarDispMenuJustifFaltas As New TableSchema.TableColumn(schema)
			colvarDispMenuJustifFaltas.ColumnName = "DispMenuJustifFaltas"
			colvarDispMenuJustifFaltas.DataType = DbType.Boolean
			colvarDispMenuJustifFaltas.MaxLength = 0
			colvarDispMenuJustifFaltas.AutoIncrement = False
			colvarDispMenuJustifFaltas.IsNullable = True
			colvarDispMenuJustifFaltas.IsPrimaryKey = False
			colvarDispMenuJustifFaltas.IsForeignKey = False
			colvarDispMenuJustifFaltas.IsReadOnly = False
			columns.Add(colvarDispMenuJustifFaltas)
			Dim colvarDispMenuPedidoFerias As New TableSchema.TableColumn(schema)
			colvarDispMenuPedidoFerias.ColumnName = "DispMenuPedidoFerias"
			colvarDispMenuPedidoFerias.DataType = DbType.Boolean
			colvarDispMenuPedidoFerias.MaxLength = 0
			colvarDispMenuPedidoFerias.AutoIncrement = False
			colvarDispMenuPedidoFerias.IsNullable = True
			colvarDispMenuPedidoFerias.IsPrimaryKey = False
			colvarDispMenuPedidoFerias.IsForeignKey = False
			colvarDispMenuPedidoFerias.IsReadOnly = False
			columns.Add(colvarDispMenuPedidoFerias)
			Dim colvarRemetenteAlternativoEmail As New TableSchema.TableColumn(schema)
			' Index 52, AnsiString of width 200; index 53 below has the same shape.
			colvarRemetenteAlternativoEmail.ColumnName = "RemetenteAlternativoEmail"
			colvarRemetenteAlternativoEmail.DataType = DbType.AnsiString
			colvarRemetenteAlternativoEmail.MaxLength = 200
			colvarRemetenteAlternativoEmail.AutoIncrement = False
			colvarRemetenteAlternativoEmail.IsNullable = True
			colvarRemetenteAlternativoEmail.IsPrimaryKey = False
			colvarRemetenteAlternativoEmail.IsForeignKey = False
			colvarRemetenteAlternativoEmail.IsReadOnly = False
			columns.Add(colvarRemetenteAlternativoEmail)
			Dim colvarEmailResponderPara As New TableSchema.TableColumn(schema)
			colvarEmailResponderPara.ColumnName = "EmailResponderPara"
			colvarEmailResponderPara.DataType = DbType.AnsiString
			colvarEmailResponderPara.MaxLength = 200
			colvarEmailResponderPara.AutoIncrement = False
			colvarEmailResponderPara.IsNullable = True
			colvarEmailResponderPara.IsPrimaryKey = False
			colvarEmailResponderPara.IsForeignKey = False
			colvarEmailResponderPara.IsReadOnly = False
			columns.Add(colvarEmailResponderPara)
			Dim colvarFk_FaltaDefaultSincFaltasDoc As New TableSchema.TableColumn(schema)
			' Index 54. Int32 and nullable, with IsForeignKey left False, so the schema records no
			' relation for this column or for the one at index 55.
			colvarFk_FaltaDefaultSincFaltasDoc.ColumnName = "FK_FaltaDefaultSincFaltasDoc"
			colvarFk_FaltaDefaultSincFaltasDoc.DataType = DbType.Int32
			colvarFk_FaltaDefaultSincFaltasDoc.MaxLength = 0
			colvarFk_FaltaDefaultSincFaltasDoc.AutoIncrement = False
			colvarFk_FaltaDefaultSincFaltasDoc.IsNullable = True
			colvarFk_FaltaDefaultSincFaltasDoc.IsPrimaryKey = False
			colvarFk_FaltaDefaultSincFaltasDoc.IsForeignKey = False
			colvarFk_FaltaDefaultSincFaltasDoc.IsReadOnly = False
			columns.Add(colvarFk_FaltaDefaultSincFaltasDoc)
			Dim colvarFk_FaltaDefaultSincAcessosSIGE As New TableSchema.TableColumn(schema)
			colvarFk_FaltaDefaultSincAcessosSIGE.ColumnName = "FK_FaltaDefaultSincAcessosSIGE"
			colvarFk_FaltaDefaultSincAcessosSIGE.DataType = DbType.Int32
			colvarFk_FaltaDefaultSincAcessosSIGE.MaxLength = 0
			colvarFk_FaltaDefaultSincAcessosSIGE.AutoIncrement = False
			colvarFk_FaltaDefaultSincAcessosSIGE.IsNullable = True
			colvarFk_FaltaDefaultSincAcessosSIGE.IsPrimaryKey = False
			colvarFk_FaltaDefaultSincAcessosSIGE.IsForeignKey = False
			colvarFk_FaltaDefaultSincAcessosSIGE.IsReadOnly = False
			columns.Add(colvarFk_FaltaDefaultSincAcessosSIGE)
			Dim colvarPedidosFaltasPorGestor As New TableSchema.TableColumn(schema)
			' Index 56, the last column. New columns appended after this block keep every existing
			' index, and therefore every ...Column property, unchanged.
			colvarPedidosFaltasPorGestor.ColumnName = "PedidosFaltasPorGestor"
			colvarPedidosFaltasPorGestor.DataType = DbType.Boolean
			colvarPedidosFaltasPorGestor.MaxLength = 0
			colvarPedidosFaltasPorGestor.AutoIncrement = False
			colvarPedidosFaltasPorGestor.IsNullable = True
			colvarPedidosFaltasPorGestor.IsPrimaryKey = False
			colvarPedidosFaltasPorGestor.IsForeignKey = False
			colvarPedidosFaltasPorGestor.IsReadOnly = False
			columns.Add(colvarPedidosFaltasPorGestor)
			' BaseSchema is what the Schema property tests for Nothing, so assigning it is what
			' stops later Schema reads from rebuilding.
			BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderVencimentosP").AddSchema("Config",schema)
		End If
	End Sub
#End Region

	''' <summary>
	''' Starts a SubSonic Query over this table. Going through Schema rather than BaseSchema
	''' guarantees that the description is built first.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function

#Region " Properties "
	''' <summary>
	''' A null in the database reads as 0 through GetValueOrDefault, so a stored 0 and a missing
	''' value look the same here. The setter always stores a number, so this property alone can
	''' never write null; clearing needs PeriodoHasValue = False.
	''' </summary>
	<XmlAttribute("Periodo")> _
	Public Property Periodo() As Short
		Get
			Return GetColumnValue(Of Nullable(Of Short))(Columns.Periodo).GetValueOrDefault()
		End Get
		Set(ByVal value As Short)
			SetColumnValue(Columns.Periodo, value)
		End Set
	End Property
	''' <summary>
	''' Marked XmlIgnore, so XML output carries only the Periodo attribute, which is written from
	''' the defaulted value: a null Periodo is serialized as 0.
	''' </summary>
	<XmlIgnore()> _
	Public Property PeriodoHasValue() As Boolean
		Get
			' True only when the stored value is non-null; a stored 0 also counts as having a
			' value.
			Return Not GetColumnValue(Of Nullable(Of Short))(Columns.Periodo) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			' The current value is read first so that the True branch can tell whether anything is
			' already stored.
			Dim tmp As Nullable(Of Short)=GetColumnValue(Of Nullable(Of Short))(Columns.Periodo)
			If Not value
				' Setting False clears the column to null, discarding any number it held.
				SetColumnValue(Columns.Periodo, Nothing)

			ElseIf value And tmp Is Nothing
				' Setting True only fills a null column, with 0; an existing value is kept.
				' Example: with Periodo null, PeriodoHasValue = True stores 0. With Periodo 3, the
				' same assignment leaves 3 in place.
				SetColumnValue(Columns.Periodo, 0)

			End If
		End Set
	End Property

	''' <summary>
	''' Short backs an Int16 column, so values span -32768 to 32767. A null reads as 0.
	''' </summary>
	<XmlAttribute("AnoLectivo")> _
	Public Property AnoLectivo() As Short
		Get
			Return GetColumnValue(Of Nullable(Of Short))(Columns.AnoLectivo).GetValueOrDefault()
		End Get
		Set(ByVal value As Short)
			SetColumnValue(Columns.AnoLectivo, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property AnoLectivoHasValue() As Boolean
		Get
			' Distinguishes a real AnoLectivo of 0 from a null column.
			Return Not GetColumnValue(Of Nullable(Of Short))(Columns.AnoLectivo) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Short)=GetColumnValue(Of Nullable(Of Short))(Columns.AnoLectivo)
			If Not value
				' False writes null regardless of the current value.
				SetColumnValue(Columns.AnoLectivo, Nothing)

			ElseIf value And tmp Is Nothing
				' True writes 0 only when the column was null; a stored year stays as it is.
				SetColumnValue(Columns.AnoLectivo, 0)

			End If
		End Set
	End Property

	''' <summary>
	''' The column name passed here is "ID_Util" via the Columns structure; a null reads as 0.
	''' </summary>
	<XmlAttribute("Id_Util")> _
	Public Property Id_Util() As Integer
		Get
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Util).GetValueOrDefault()
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Id_Util, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property Id_UtilHasValue() As Boolean
		Get
			' Same null test as the other HasValue getters, on column ID_Util.
			Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Util) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Integer)=GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Util)
			If Not value
				SetColumnValue(Columns.Id_Util, Nothing)

			ElseIf value And tmp Is Nothing
				' Fills a null ID_Util with 0, which then reads the same as before but is no
				' longer null in the database.
				SetColumnValue(Columns.Id_Util, 0)

			End If
		End Set
	End Property

	''' <summary>
	''' Unlike the numeric and Boolean properties, the String properties apply no GetValueOrDefault.
	''' Whatever GetColumnValue yields for a null is passed straight to the caller, and there is no
	''' HasValue companion.
	''' </summary>
	<XmlAttribute("ImpA4")> _
	Public Property ImpA4() As String
		Get
			Return GetColumnValue(Of String)(Columns.ImpA4)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.ImpA4, value)
		End Set
	End Property

	<XmlAttribute("DrvA4")> _
	Public Property DrvA4() As String
		Get
			' Reads the 50-wide Unicode column DrvA4 unchanged.
			Return GetColumnValue(Of String)(Columns.DrvA4)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.DrvA4, value)
		End Set
	End Property

	<XmlAttribute("PortA4")> _
	Public Property PortA4() As String
		Get
			Return GetColumnValue(Of String)(Columns.PortA4)
		End Get
		Set(ByVal value As String)
			' The value is passed on unchecked; the schema's MaxLength of 50 is not enforced in
			' this class.
			SetColumnValue(Columns.PortA4, value)
		End Set
	End Property

	<XmlAttribute("ImpA3")> _
	Public Property ImpA3() As String
		Get
			Return GetColumnValue(Of String)(Columns.ImpA3)
		End Get
		Set(ByVal value As String)
			' Setter for the 100-wide ImpA3 column, with no length handling here.
			SetColumnValue(Columns.ImpA3, value)
		End Set
	End Property

	<XmlAttribute("DrvA3")> _
	Public Property DrvA3() As String
		Get
			Return GetColumnValue(Of String)(Columns.DrvA3)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.DrvA3, value)
		End Set
	End Property

	<XmlAttribute("PortA3")> _
	Public Property PortA3() As String
		Get
			Return GetColumnValue(Of String)(Columns.PortA3)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.PortA3, value)
		End Set
	End Property

	<XmlAttribute("Id_Posto")> _
	Public Property Id_Posto() As Integer
		Get
			' Nullable Int32 read with 0 standing in for null.
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Posto).GetValueOrDefault()
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Id_Posto, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property Id_PostoHasValue() As Boolean
		Get
			' True when ID_Posto holds any number, 0 included.
			Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Posto) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Integer)=GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Posto)
			If Not value
				SetColumnValue(Columns.Id_Posto, Nothing)

			ElseIf value And tmp Is Nothing
				' A null ID_Posto becomes 0 when this is set to True; a non-null one is left
				' alone.
				SetColumnValue(Columns.Id_Posto, 0)

			End If
		End Set
	End Property

	<XmlAttribute("Nome")> _
	Public Property Nome() As String
		Get
			' Reads the 50-wide Unicode column Nome.
			Return GetColumnValue(Of String)(Columns.Nome)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nome, value)
		End Set
	End Property

	<XmlAttribute("Descr")> _
	Public Property Descr() As String
		Get
			' Reads the 150-wide Unicode column Descr.
			Return GetColumnValue(Of String)(Columns.Descr)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Descr, value)
		End Set
	End Property

	<XmlAttribute("Rede")> _
	Public Property Rede() As Boolean
		Get
			' Read as a plain Boolean because the column is non-nullable.
			Return GetColumnValue(Of Boolean)(Columns.Rede)
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.Rede, value)
		End Set
	End Property

	<XmlAttribute("PathServer")> _
	Public Property PathServer() As String
		Get
			Return GetColumnValue(Of String)(Columns.PathServer)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.PathServer, value)
		End Set
	End Property

	<XmlAttribute("TempoAlt")> _
	Public Property TempoAlt() As Integer
		Get
			' Nullable Int32: null and 0 both read as 0 here.
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.TempoAlt).GetValueOrDefault()
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.TempoAlt, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property TempoAltHasValue() As Boolean
		Get
			' The only way to see whether TempoAlt is really null.
			Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.TempoAlt) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Integer)=GetColumnValue(Of Nullable(Of Integer))(Columns.TempoAlt)
			If Not value
				SetColumnValue(Columns.TempoAlt, Nothing)

			ElseIf value And tmp Is Nothing
				' Setting True on a null TempoAlt stores 0; otherwise nothing changes.
				SetColumnValue(Columns.TempoAlt, 0)

			End If
		End Set
	End Property

	<XmlAttribute("UltimoLogin")> _
	Public Property UltimoLogin() As String
		Get
			' Kept as text of at most 25 characters; no date parsing or formatting is done here.
			Return GetColumnValue(Of String)(Columns.UltimoLogin)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.UltimoLogin, value)
		End Set
	End Property

	<XmlAttribute("PathActua")> _
	Public Property PathActua() As String
		Get
			' First AnsiString-backed property; its value is handed through as a String either
			' way.
			Return GetColumnValue(Of String)(Columns.PathActua)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.PathActua, value)
		End Set
	End Property

	<XmlAttribute("LoginActua")> _
	Public Property LoginActua() As String
		Get
			Return GetColumnValue(Of String)(Columns.LoginActua)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.LoginActua, value)
		End Set
	End Property

	<XmlAttribute("PasswordActua")> _
	Public Property PasswordActua() As String
		Get
			Return GetColumnValue(Of String)(Columns.PasswordActua)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.PasswordActua, value)
		End Set
	End Property

	<XmlAttribute("BackupActua")> _
	Public Property BackupActua() As String
		Get
			Return GetColumnValue(Of String)(Columns.BackupActua)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.BackupActua, value)
		End Set
	End Property

	<XmlAttribute("DeferimentoEletronico")> _
	Public Property DeferimentoEletronico() As Boolean
		Get
			' Nullable Boolean: a null reads as False, the same as a stored False.
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.DeferimentoEletronico).GetValueOrDefault()
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.DeferimentoEletronico, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property DeferimentoEletronicoHasValue() As Boolean
		Get
			' True only when a True or False is actually stored.
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.DeferimentoEletronico) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Boolean)=GetColumnValue(Of Nullable(Of Boolean))(Columns.DeferimentoEletronico)
			If Not value
				' Setting False clears the flag column to null; it does not store the value False.
				SetColumnValue(Columns.DeferimentoEletronico, Nothing)

			ElseIf value And tmp Is Nothing
				' For Boolean columns the True branch fills a null with False, not True. Example:
				' on a null column, DeferimentoEletronicoHasValue = True leaves
				' DeferimentoEletronico reading False as before, but the column is no longer null.
				SetColumnValue(Columns.DeferimentoEletronico, False)

			End If
		End Set
	End Property

	<XmlAttribute("Smtp")> _
	Public Property Smtp() As String
		Get
			' Reads through Columns.Smtp, whose value is the upper-case SMTP column name.
			Return GetColumnValue(Of String)(Columns.Smtp)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Smtp, value)
		End Set
	End Property

	<XmlAttribute("LoginContaMail")> _
	Public Property LoginContaMail() As String
		Get
			Return GetColumnValue(Of String)(Columns.LoginContaMail)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.LoginContaMail, value)
		End Set
	End Property

	<XmlAttribute("PasswContaMail")> _
	Public Property PasswContaMail() As String
		Get
			Return GetColumnValue(Of String)(Columns.PasswContaMail)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.PasswContaMail, value)
		End Set
	End Property

	<XmlAttribute("AutenticacaoMail")> _
	Public Property AutenticacaoMail() As Boolean
		Get
			' A null flag reads as False.
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.AutenticacaoMail).GetValueOrDefault()
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.AutenticacaoMail, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property AutenticacaoMailHasValue() As Boolean
		Get
			' Separates a stored False from null for AutenticacaoMail.
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.AutenticacaoMail) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Boolean)=GetColumnValue(Of Nullable(Of Boolean))(Columns.AutenticacaoMail)
			If Not value
				SetColumnValue(Columns.AutenticacaoMail, Nothing)

			ElseIf value And tmp Is Nothing
				' Stores False only when nothing was stored yet.
				SetColumnValue(Columns.AutenticacaoMail, False)

			End If
		End Set
	End Property

	<XmlAttribute("TemWinga")> _
	Public Property TemWinga() As Boolean
		Get
			' Plain Boolean read, since the column is non-nullable and carries the "(0)" default
			' setting.
			Return GetColumnValue(Of Boolean)(Columns.TemWinga)
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.TemWinga, value)
		End Set
	End Property

	<XmlAttribute("ServidorWinGA")> _
	Public Property ServidorWinGA() As String
		Get
			Return GetColumnValue(Of String)(Columns.ServidorWinGA)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.ServidorWinGA, value)
		End Set
	End Property

	<XmlAttribute("TemProfissional")> _
	Public Property TemProfissional() As Boolean
		Get
			' Nullable, unlike TemWinga, so it reads null as False and has a HasValue companion.
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.TemProfissional).GetValueOrDefault()
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.TemProfissional, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property TemProfissionalHasValue() As Boolean
		Get
			' True when TemProfissional has a stored True or False.
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.TemProfissional) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Boolean)=GetColumnValue(Of Nullable(Of Boolean))(Columns.TemProfissional)
			If Not value
				SetColumnValue(Columns.TemProfissional, Nothing)

			ElseIf value And tmp Is Nothing
				' Fills a null TemProfissional with False.
				SetColumnValue(Columns.TemProfissional, False)

			End If
		End Set
	End Property

	<XmlAttribute("ServidorProfissional")> _
	Public Property ServidorProfissional() As String
		Get
			Return GetColumnValue(Of String)(Columns.ServidorProfissional)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.ServidorProfissional, value)
		End Set
	End Property

	<XmlAttribute("RecibosVencComNumeracao")> _
	Public Property RecibosVencComNumeracao() As Boolean
		Get
			' Null reads as False, as for every nullable Boolean in this class.
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencComNumeracao).GetValueOrDefault()
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.RecibosVencComNumeracao, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property RecibosVencComNumeracaoHasValue() As Boolean
		Get
			' Reports whether RecibosVencComNumeracao is non-null.
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencComNumeracao) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Boolean)=GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencComNumeracao)
			If Not value
				' False here means null in the column, not the Boolean False.
				SetColumnValue(Columns.RecibosVencComNumeracao, Nothing)

			ElseIf value And tmp Is Nothing
				SetColumnValue(Columns.RecibosVencComNumeracao, False)

			End If
		End Set
	End Property

	<XmlAttribute("RecibosVencRemuneracaoUnica")> _
	Public Property RecibosVencRemuneracaoUnica() As Boolean
		Get
			' Null reads as False.
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencRemuneracaoUnica).GetValueOrDefault()
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.RecibosVencRemuneracaoUnica, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property RecibosVencRemuneracaoUnicaHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencRemuneracaoUnica) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Boolean)=GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencRemuneracaoUnica)
			If Not value
				SetColumnValue(Columns.RecibosVencRemuneracaoUnica, Nothing)

			ElseIf value And tmp Is Nothing
				' Stores False only if RecibosVencRemuneracaoUnica was null.
				SetColumnValue(Columns.RecibosVencRemuneracaoUnica, False)

			End If
		End Set
	End Property

	<XmlAttribute("RecibosVencComHoras")> _
	Public Property RecibosVencComHoras() As Boolean
		Get
			' Null reads as False.
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencComHoras).GetValueOrDefault()
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.RecibosVencComHoras, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property RecibosVencComHorasHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencComHoras) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Boolean)=GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencComHoras)
			If Not value
				SetColumnValue(Columns.RecibosVencComHoras, Nothing)

			ElseIf value And tmp Is Nothing
				' A null RecibosVencComHoras becomes False; a stored True survives.
				SetColumnValue(Columns.RecibosVencComHoras, False)

			End If
		End Set
	End Property

	<XmlAttribute("RecibosVencSeparaSFN")> _
	Public Property RecibosVencSeparaSFN() As Boolean
		Get
			' Null reads as False.
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencSeparaSFN).GetValueOrDefault()
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.RecibosVencSeparaSFN, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property RecibosVencSeparaSFNHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencSeparaSFN) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Boolean)=GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencSeparaSFN)
			If Not value
				SetColumnValue(Columns.RecibosVencSeparaSFN, Nothing)

			ElseIf value And tmp Is Nothing
				' A null RecibosVencSeparaSFN becomes False when this is set to True.
				SetColumnValue(Columns.RecibosVencSeparaSFN, False)

			End If
		End Set
	End Property

	<XmlAttribute("RecibosVencMostraCCT")> _
	Public Property RecibosVencMostraCCT() As Boolean
		Get
			' Null reads as False.
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencMostraCCT).GetValueOrDefault()
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.RecibosVencMostraCCT, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property RecibosVencMostraCCTHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencMostraCCT) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Boolean)=GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencMostraCCT)
			If Not value
				SetColumnValue(Columns.RecibosVencMostraCCT, Nothing)

			ElseIf value And tmp Is Nothing
				' Fills a null RecibosVencMostraCCT with False; otherwise no change.
				SetColumnValue(Columns.RecibosVencMostraCCT, False)

			End If
		End Set
	End Property

	<XmlAttribute("NomeBDProfissional")> _
	Public Property NomeBDProfissional() As String
		Get
			' The first of four AnsiString-backed name properties, each 100 wide in the schema.
			Return GetColumnValue(Of String)(Columns.NomeBDProfissional)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.NomeBDProfissional, value)
		End Set
	End Property

	<XmlAttribute("NomeBDAlunos")> _
	Public Property NomeBDAlunos() As String
		Get
			Return GetColumnValue(Of String)(Columns.NomeBDAlunos)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.NomeBDAlunos, value)
		End Set
	End Property

	<XmlAttribute("NomeBDIdent")> _
	Public Property NomeBDIdent() As String
		Get
			Return GetColumnValue(Of String)(Columns.NomeBDIdent)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.NomeBDIdent, value)
		End Set
	End Property

	<XmlAttribute("NomeBDMISI")> _
	Public Property NomeBDMISI() As String
		Get
			Return GetColumnValue(Of String)(Columns.NomeBDMISI)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.NomeBDMISI, value)
		End Set
	End Property

	<XmlAttribute("Id")> _
	Public Property Id() As Integer
		Get
			' Read as a non-nullable Integer since the key column cannot be null. Setting it on an
			' object that is then saved as not new, as Update does, selects which row is written.
			Return GetColumnValue(Of Integer)(Columns.Id)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Id, value)
		End Set
	End Property

	<XmlAttribute("PortaEmail")> _
	Public Property PortaEmail() As String
		Get
			' Held as text in the schema, so the caller parses any number it needs.
			Return GetColumnValue(Of String)(Columns.PortaEmail)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.PortaEmail, value)
		End Set
	End Property

	<XmlAttribute("RecibosVencSitFiscal")> _
	Public Property RecibosVencSitFiscal() As Boolean
		Get
			' Null reads as False.
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencSitFiscal).GetValueOrDefault()
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.RecibosVencSitFiscal, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property RecibosVencSitFiscalHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencSitFiscal) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Boolean)=GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencSitFiscal)
			If Not value
				SetColumnValue(Columns.RecibosVencSitFiscal, Nothing)

			ElseIf value And tmp Is Nothing
				' Fills a null RecibosVencSitFiscal with False.
				SetColumnValue(Columns.RecibosVencSitFiscal, False)

			End If
		End Set
	End Property

	<XmlAttribute("WebServerSige3")> _
	Public Property WebServerSige3() As String
		Get
			' AnsiString column of width 200, passed through unchanged.
			Return GetColumnValue(Of String)(Columns.WebServerSige3)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.WebServerSige3, value)
		End Set
	End Property

	<XmlAttribute("PortalUnicardSIGE")> _
	Public Property PortalUnicardSIGE() As String
		Get
			Return GetColumnValue(Of String)(Columns.PortalUnicardSIGE)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.PortalUnicardSIGE, value)
		End Set
	End Property

	<XmlAttribute("PrefixoProcessoExpSige")> _
	Public Property PrefixoProcessoExpSige() As String
		Get
			Return GetColumnValue(Of String)(Columns.PrefixoProcessoExpSige)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.PrefixoProcessoExpSige, value)
		End Set
	End Property

	<XmlAttribute("RecibosVencMostraSempreSR")> _
	Public Property RecibosVencMostraSempreSR() As Boolean
		Get
			' Null reads as False.
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencMostraSempreSR).GetValueOrDefault()
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.RecibosVencMostraSempreSR, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property RecibosVencMostraSempreSRHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencMostraSempreSR) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Boolean)=GetColumnValue(Of Nullable(Of Boolean))(Columns.RecibosVencMostraSempreSR)
			If Not value
				SetColumnValue(Columns.RecibosVencMostraSempreSR, Nothing)

			ElseIf value And tmp Is Nothing
				' A null RecibosVencMostraSempreSR becomes False.
				SetColumnValue(Columns.RecibosVencMostraSempreSR, False)

			End If
		End Set
	End Property

	<XmlAttribute("ComunFaltaGestorSupervisor")> _
	Public Property ComunFaltaGestorSupervisor() As Boolean
		Get
			' Null reads as False.
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.ComunFaltaGestorSupervisor).GetValueOrDefault()
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.ComunFaltaGestorSupervisor, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property ComunFaltaGestorSupervisorHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.ComunFaltaGestorSupervisor) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Boolean)=GetColumnValue(Of Nullable(Of Boolean))(Columns.ComunFaltaGestorSupervisor)
			If Not value
				SetColumnValue(Columns.ComunFaltaGestorSupervisor, Nothing)

			ElseIf value And tmp Is Nothing
				' A null ComunFaltaGestorSupervisor becomes False when this is set to True.
				SetColumnValue(Columns.ComunFaltaGestorSupervisor, False)

			End If
		End Set
	End Property

	<XmlAttribute("EmailsParaComunicacaoFaltas")> _
	Public Property EmailsParaComunicacaoFaltas() As String
		Get
			' The whole value, however the caller formats it, lives in one AnsiString column of
			' width 255.
			Return GetColumnValue(Of String)(Columns.EmailsParaComunicacaoFaltas)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.EmailsParaComunicacaoFaltas, value)
		End Set
	End Property

	<XmlAttribute("UtilizaGestaoProcessos")> _
	Public Property UtilizaGestaoProcessos() As Boolean
		Get
			' Null reads as False.
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.UtilizaGestaoProcessos).GetValueOrDefault()
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.UtilizaGestaoProcessos, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property UtilizaGestaoProcessosHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.UtilizaGestaoProcessos) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Boolean)=GetColumnValue(Of Nullable(Of Boolean))(Columns.UtilizaGestaoProcessos)
			If Not value
				SetColumnValue(Columns.UtilizaGestaoProcessos, Nothing)

			ElseIf value And tmp Is Nothing
				' Fills a null UtilizaGestaoProcessos with False.
				SetColumnValue(Columns.UtilizaGestaoProcessos, False)

			End If
		End Set
	End Property

	<XmlAttribute("ToleranciaControloAcessosSige")> _
	Public Property ToleranciaControloAcessosSige() As Integer
		Get
			' A null tolerance reads as 0, the same as an explicit 0; use the HasValue companion
			' to tell them apart.
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.ToleranciaControloAcessosSige).GetValueOrDefault()
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.ToleranciaControloAcessosSige, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property ToleranciaControloAcessosSigeHasValue() As Boolean
		Get
			' True when ToleranciaControloAcessosSige holds any number, 0 included.
			Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.ToleranciaControloAcessosSige) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Integer)=GetColumnValue(Of Nullable(Of Integer))(Columns.ToleranciaControloAcessosSige)
			If Not value
				SetColumnValue(Columns.ToleranciaControloAcessosSige, Nothing)

			ElseIf value And tmp Is Nothing
				' Numeric column, so the fill value for True is 0 rather than False.
				SetColumnValue(Columns.ToleranciaControloAcessosSige, 0)

			End If
		End Set
	End Property

	<XmlAttribute("DispMenuPedidoFaltas")> _
	Public Property DispMenuPedidoFaltas() As Boolean
		Get
			' Null reads as False.
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.DispMenuPedidoFaltas).GetValueOrDefault()
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.DispMenuPedidoFaltas, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property DispMenuPedidoFaltasHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.DispMenuPedidoFaltas) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Boolean)=GetColumnValue(Of Nullable(Of Boolean))(Columns.DispMenuPedidoFaltas)
			If Not value
				SetColumnValue(Columns.DispMenuPedidoFaltas, Nothing)

			ElseIf value And tmp Is Nothing
				' Fills a null DispMenuPedidoFaltas with False.
				SetColumnValue(Columns.DispMenuPedidoFaltas, False)

			End If
		End Set
	End Property

	<XmlAttribute("DispMenuJustifFaltas")> _
	Public Property DispMenuJustifFaltas() As Boolean
		Get
			' Null reads as False.
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.DispMenuJustifFaltas).GetValueOrDefault()
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.DispMenuJustifFaltas, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property DispMenuJustifFaltasHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.DispMenuJustifFaltas) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Boolean)=GetColumnValue(Of Nullable(Of Boolean))(Columns.DispMenuJustifFaltas)
			If Not value
				SetColumnValue(Columns.DispMenuJustifFaltas, Nothing)

			ElseIf value And tmp Is Nothing
				' Fills a null DispMenuJustifFaltas with False.
				SetColumnValue(Columns.DispMenuJustifFaltas, False)

			End If
		End Set
	End Property

	<XmlAttribute("DispMenuPedidoFerias")> _
	Public Property DispMenuPedidoFerias() As Boolean
		Get
			' Null reads as False.
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.DispMenuPedidoFerias).GetValueOrDefault()
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.DispMenuPedidoFerias, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property DispMenuPedidoFeriasHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.DispMenuPedidoFerias) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Boolean)=GetColumnValue(Of Nullable(Of Boolean))(Columns.DispMenuPedidoFerias)
			If Not value
				SetColumnValue(Columns.DispMenuPedidoFerias, Nothing)

			ElseIf value And tmp Is Nothing
				' Fills a null DispMenuPedidoFerias with False.
				SetColumnValue(Columns.DispMenuPedidoFerias, False)

			End If
		End Set
	End Property

	<XmlAttribute("RemetenteAlternativoEmail")> _
	Public Property RemetenteAlternativoEmail() As String
		Get
			' AnsiString column of width 200.
			Return GetColumnValue(Of String)(Columns.RemetenteAlternativoEmail)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.RemetenteAlternativoEmail, value)
		End Set
	End Property

	<XmlAttribute("EmailResponderPara")> _
	Public Property EmailResponderPara() As String
		Get
			' AnsiString column of width 200.
			Return GetColumnValue(Of String)(Columns.EmailResponderPara)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.EmailResponderPara, value)
		End Set
	End Property

	<XmlAttribute("Fk_FaltaDefaultSincFaltasDoc")> _
	Public Property Fk_FaltaDefaultSincFaltasDoc() As Integer
		Get
			' A null reference reads as 0, so check the HasValue companion before treating 0 as a
			' real row number.
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FaltaDefaultSincFaltasDoc).GetValueOrDefault()
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_FaltaDefaultSincFaltasDoc, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property Fk_FaltaDefaultSincFaltasDocHasValue() As Boolean
		Get
			' True when FK_FaltaDefaultSincFaltasDoc is non-null.
			Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FaltaDefaultSincFaltasDoc) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Integer)=GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FaltaDefaultSincFaltasDoc)
			If Not value
				SetColumnValue(Columns.Fk_FaltaDefaultSincFaltasDoc, Nothing)

			ElseIf value And tmp Is Nothing
				' Setting True on a null column stores 0.
				SetColumnValue(Columns.Fk_FaltaDefaultSincFaltasDoc, 0)

			End If
		End Set
	End Property

	<XmlAttribute("Fk_FaltaDefaultSincAcessosSIGE")> _
	Public Property Fk_FaltaDefaultSincAcessosSIGE() As Integer
		Get
			' Like the column before it, a null reads as 0.
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FaltaDefaultSincAcessosSIGE).GetValueOrDefault()
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_FaltaDefaultSincAcessosSIGE, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property Fk_FaltaDefaultSincAcessosSIGEHasValue() As Boolean
		Get
			' True when FK_FaltaDefaultSincAcessosSIGE is non-null.
			Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FaltaDefaultSincAcessosSIGE) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Integer)=GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FaltaDefaultSincAcessosSIGE)
			If Not value
				SetColumnValue(Columns.Fk_FaltaDefaultSincAcessosSIGE, Nothing)

			ElseIf value And tmp Is Nothing
				' Setting True on a null column stores 0.
				SetColumnValue(Columns.Fk_FaltaDefaultSincAcessosSIGE, 0)

			End If
		End Set
	End Property

	<XmlAttribute("PedidosFaltasPorGestor")> _
	Public Property PedidosFaltasPorGestor() As Boolean
		Get
			' Last column in the schema order; null reads as False.
			Return GetColumnValue(Of Nullable(Of Boolean))(Columns.PedidosFaltasPorGestor).GetValueOrDefault()
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.PedidosFaltasPorGestor, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property PedidosFaltasPorGestorHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.PedidosFaltasPorGestor) Is Nothing
		End Get
		Set(ByVal value As Boolean)
			Dim tmp As Nullable(Of Boolean)=GetColumnValue(Of Nullable(Of Boolean))(Columns.PedidosFaltasPorGestor)
			If Not value
				SetColumnValue(Columns.PedidosFaltasPorGestor, Nothing)

			ElseIf value And tmp Is Nothing
				' Fills a null PedidosFaltasPorGestor with False.
				SetColumnValue(Columns.PedidosFaltasPorGestor, False)

			End If
		End Set
	End Property

#End Region


#Region " ActiveRecord support "
	''' <summary>
	''' Creates and saves a new row from 56 positional arguments, in schema order with ID left out
	''' because the database generates it. Every numeric and Boolean parameter is a non-nullable
	''' value type, so this method never writes null to those columns. Passing 0 or False stores 0
	''' or False, and any HasValue distinction is lost.
	''' </summary>
	Public Overloads Shared Sub Insert(ByVal varPeriodo As Short, ByVal varAnoLectivo As Short, ByVal varId_Util As Integer, ByVal varImpA4 As String, ByVal varDrvA4 As String, ByVal varPortA4 As String, ByVal varImpA3 As String, ByVal varDrvA3 As String, ByVal varPortA3 As String, ByVal varId_Posto As Integer, ByVal varNome As String, ByVal varDescr As String, ByVal varRede As Boolean, ByVal varPathServer As String, ByVal varTempoAlt As Integer, ByVal varUltimoLogin As String, ByVal varPathActua As String, ByVal varLoginActua As String, ByVal varPasswordActua As String, ByVal varBackupActua As String, ByVal varDeferimentoEletronico As Boolean, ByVal varSmtp As String, ByVal varLoginContaMail As String, ByVal varPasswContaMail As String, ByVal varAutenticacaoMail As Boolean, ByVal varTemWinga As Boolean, ByVal varServidorWinGA As String, ByVal varTemProfissional As Boolean, ByVal varServidorProfissional As String, ByVal varRecibosVencComNumeracao As Boolean, ByVal varRecibosVencRemuneracaoUnica As Boolean, ByVal varRecibosVencComHoras As Boolean, ByVal varRecibosVencSeparaSFN As Boolean, ByVal varRecibosVencMostraCCT As Boolean, ByVal varNomeBDProfissional As String, ByVal varNomeBDAlunos As String, ByVal varNomeBDIdent As String, ByVal varNomeBDMISI As String, ByVal varPortaEmail As String, ByVal varRecibosVencSitFiscal As Boolean, ByVal varWebServerSige3 As String, ByVal varPortalUnicardSIGE As String, ByVal varPrefixoProcessoExpSige As String, ByVal varRecibosVencMostraSempreSR As Boolean, ByVal varComunFaltaGestorSupervisor As Boolean, ByVal varEmailsParaComunicacaoFaltas As String, ByVal varUtilizaGestaoProcessos As Boolean, ByVal varToleranciaControloAcessosSige As Integer, ByVal varDispMenuPedidoFaltas As Boolean, ByVal varDispMenuJustifFaltas As Boolean, ByVal varDispMenuPedidoFerias As Boolean, ByVal varRemetenteAlternativoEmail As String, ByVal varEmailResponderPara As String, ByVal varFk_FaltaDefaultSincFaltasDoc As Integer, ByVal varFk_FaltaDefaultSincAcessosSIGE As Integer, ByVal varPedidosFaltasPorGestor As Boolean)
		' The parameterless constructor applies SetDefaults and MarkNew, so the Save at the end
		' takes the insert path.
		Dim item As New Config()
		' Each assignment goes through a typed setter, so the value lands in the column named by
		' the Columns structure.
		item.Periodo = varPeriodo
		item.AnoLectivo = varAnoLectivo
		item.Id_Util = varId_Util
		item.ImpA4 = varImpA4
		item.DrvA4 = varDrvA4
		item.PortA4 = varPortA4
		item.ImpA3 = varImpA3
		item.DrvA3 = varDrvA3
		item.PortA3 = varPortA3
		item.Id_Posto = varId_Posto
		item.Nome = varNome
		item.Descr = varDescr
		item.Rede = varRede
		item.PathServer = varPathServer
		item.TempoAlt = varTempoAlt
		item.UltimoLogin = varUltimoLogin
		item.PathActua = varPathActua
		item.LoginActua = varLoginActua
		item.PasswordActua = varPasswordActua
		item.BackupActua = varBackupActua
		item.DeferimentoEletronico = varDeferimentoEletronico
		item.Smtp = varSmtp
		item.LoginContaMail = varLoginContaMail
		item.PasswContaMail = varPasswContaMail
		item.AutenticacaoMail = varAutenticacaoMail
		' TemWinga is assigned explicitly, so its "(0)" database default never comes into play on
		' this path.
		item.TemWinga = varTemWinga
		item.ServidorWinGA = varServidorWinGA
		item.TemProfissional = varTemProfissional
		item.ServidorProfissional = varServidorProfissional
		item.RecibosVencComNumeracao = varRecibosVencComNumeracao
		item.RecibosVencRemuneracaoUnica = varRecibosVencRemuneracaoUnica
		item.RecibosVencComHoras = varRecibosVencComHoras
		item.RecibosVencSeparaSFN = varRecibosVencSeparaSFN
		item.RecibosVencMostraCCT = varRecibosVencMostraCCT
		item.NomeBDProfissional = varNomeBDProfissional
		item.NomeBDAlunos = varNomeBDAlunos
		item.NomeBDIdent = varNomeBDIdent
		item.NomeBDMISI = varNomeBDMISI
		item.PortaEmail = varPortaEmail
		item.RecibosVencSitFiscal = varRecibosVencSitFiscal
		item.WebServerSige3 = varWebServerSige3
		item.PortalUnicardSIGE = varPortalUnicardSIGE
		item.PrefixoProcessoExpSige = varPrefixoProcessoExpSige
		item.RecibosVencMostraSempreSR = varRecibosVencMostraSempreSR
		item.ComunFaltaGestorSupervisor = varComunFaltaGestorSupervisor
		item.EmailsParaComunicacaoFaltas = varEmailsParaComunicacaoFaltas
		item.UtilizaGestaoProcessos = varUtilizaGestaoProcessos
		item.ToleranciaControloAcessosSige = varToleranciaControloAcessosSige
		item.DispMenuPedidoFaltas = varDispMenuPedidoFaltas
		item.DispMenuJustifFaltas = varDispMenuJustifFaltas
		item.DispMenuPedidoFerias = varDispMenuPedidoFerias
		item.RemetenteAlternativoEmail = varRemetenteAlternativoEmail
		item.EmailResponderPara = varEmailResponderPara
		item.Fk_FaltaDefaultSincFaltasDoc = varFk_FaltaDefaultSincFaltasDoc
		item.Fk_FaltaDefaultSincAcessosSIGE = varFk_FaltaDefaultSincAcessosSIGE
		item.PedidosFaltasPorGestor = varPedidosFaltasPorGestor
		' Inside an ASP.NET request, the web user's name is passed to Save; otherwise the thread
		' principal's name is used. Both branches read Identity.Name directly, so the chosen
		' principal must be present when this runs.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub

	''' <summary>
	''' Writes the row identified by varId without first loading it. Each of the 57 arguments,
	''' including ID in its schema position after varNomeBDMISI, is assigned to the fresh object. A
	''' caller must therefore pass current values for columns it does not mean to change, and
	''' nullable numeric or Boolean columns cannot be set to null through this method.
	''' </summary>
	Public Overloads Shared Sub Update(ByVal varPeriodo As Short, ByVal varAnoLectivo As Short, ByVal varId_Util As Integer, ByVal varImpA4 As String, ByVal varDrvA4 As String, ByVal varPortA4 As String, ByVal varImpA3 As String, ByVal varDrvA3 As String, ByVal varPortA3 As String, ByVal varId_Posto As Integer, ByVal varNome As String, ByVal varDescr As String, ByVal varRede As Boolean, ByVal varPathServer As String, ByVal varTempoAlt As Integer, ByVal varUltimoLogin As String, ByVal varPathActua As String, ByVal varLoginActua As String, ByVal varPasswordActua As String, ByVal varBackupActua As String, ByVal varDeferimentoEletronico As Boolean, ByVal varSmtp As String, ByVal varLoginContaMail As String, ByVal varPasswContaMail As String, ByVal varAutenticacaoMail As Boolean, ByVal varTemWinga As Boolean, ByVal varServidorWinGA As String, ByVal varTemProfissional As Boolean, ByVal varServidorProfissional As String, ByVal varRecibosVencComNumeracao As Boolean, ByVal varRecibosVencRemuneracaoUnica As Boolean, ByVal varRecibosVencComHoras As Boolean, ByVal varRecibosVencSeparaSFN As Boolean, ByVal varRecibosVencMostraCCT As Boolean, ByVal varNomeBDProfissional As String, ByVal varNomeBDAlunos As String, ByVal varNomeBDIdent As String, ByVal varNomeBDMISI As String, ByVal varId As Integer, ByVal varPortaEmail As String, ByVal varRecibosVencSitFiscal As Boolean, ByVal varWebServerSige3 As String, ByVal varPortalUnicardSIGE As String, ByVal varPrefixoProcessoExpSige As String, ByVal varRecibosVencMostraSempreSR As Boolean, ByVal varComunFaltaGestorSupervisor As Boolean, ByVal varEmailsParaComunicacaoFaltas As String, ByVal varUtilizaGestaoProcessos As Boolean, ByVal varToleranciaControloAcessosSige As Integer, ByVal varDispMenuPedidoFaltas As Boolean, ByVal varDispMenuJustifFaltas As Boolean, ByVal varDispMenuPedidoFerias As Boolean, ByVal varRemetenteAlternativoEmail As String, ByVal varEmailResponderPara As String, ByVal varFk_FaltaDefaultSincFaltasDoc As Integer, ByVal varFk_FaltaDefaultSincAcessosSIGE As Integer, ByVal varPedidosFaltasPorGestor As Boolean)
		' A fresh object is used and no row is read, so nothing of the old row is carried over
		' except what the arguments supply.
		Dim item As New Config()
		item.Periodo = varPeriodo
		item.AnoLectivo = varAnoLectivo
		item.Id_Util = varId_Util
		item.ImpA4 = varImpA4
		item.DrvA4 = varDrvA4
		item.PortA4 = varPortA4
		item.ImpA3 = varImpA3
		item.DrvA3 = varDrvA3
		item.PortA3 = varPortA3
		item.Id_Posto = varId_Posto
		item.Nome = varNome
		item.Descr = varDescr
		item.Rede = varRede
		item.PathServer = varPathServer
		item.TempoAlt = varTempoAlt
		item.UltimoLogin = varUltimoLogin
		item.PathActua = varPathActua
		item.LoginActua = varLoginActua
		item.PasswordActua = varPasswordActua
		item.BackupActua = varBackupActua
		item.DeferimentoEletronico = varDeferimentoEletronico
		item.Smtp = varSmtp
		item.LoginContaMail = varLoginContaMail
		item.PasswContaMail = varPasswContaMail
		item.AutenticacaoMail = varAutenticacaoMail
		item.TemWinga = varTemWinga
		item.ServidorWinGA = varServidorWinGA
		item.TemProfissional = varTemProfissional
		item.ServidorProfissional = varServidorProfissional
		item.RecibosVencComNumeracao = varRecibosVencComNumeracao
		item.RecibosVencRemuneracaoUnica = varRecibosVencRemuneracaoUnica
		item.RecibosVencComHoras = varRecibosVencComHoras
		item.RecibosVencSeparaSFN = varRecibosVencSeparaSFN
		item.RecibosVencMostraCCT = varRecibosVencMostraCCT
		item.NomeBDProfissional = varNomeBDProfissional
		item.NomeBDAlunos = varNomeBDAlunos
		item.NomeBDIdent = varNomeBDIdent
		item.NomeBDMISI = varNomeBDMISI
		' The key is set from varId in the middle of the assignments, matching its position in the
		' schema. It is the only value that decides which row the save touches.
		item.Id = varId
		item.PortaEmail = varPortaEmail
		item.RecibosVencSitFiscal = varRecibosVencSitFiscal
		item.WebServerSige3 = varWebServerSige3
		item.PortalUnicardSIGE = varPortalUnicardSIGE
		item.PrefixoProcessoExpSige = varPrefixoProcessoExpSige
		item.RecibosVencMostraSempreSR = varRecibosVencMostraSempreSR
		item.ComunFaltaGestorSupervisor = varComunFaltaGestorSupervisor
		item.EmailsParaComunicacaoFaltas = varEmailsParaComunicacaoFaltas
		item.UtilizaGestaoProcessos = varUtilizaGestaoProcessos
		item.ToleranciaControloAcessosSige = varToleranciaControloAcessosSige
		item.DispMenuPedidoFaltas = varDispMenuPedidoFaltas
		item.DispMenuJustifFaltas = varDispMenuJustifFaltas
		item.DispMenuPedidoFerias = varDispMenuPedidoFerias
		item.RemetenteAlternativoEmail = varRemetenteAlternativoEmail
		item.EmailResponderPara = varEmailResponderPara
		item.Fk_FaltaDefaultSincFaltasDoc = varFk_FaltaDefaultSincFaltasDoc
		item.Fk_FaltaDefaultSincAcessosSIGE = varFk_FaltaDefaultSincAcessosSIGE
		item.PedidosFaltasPorGestor = varPedidosFaltasPorGestor
	' Clearing IsNew makes Save take the update path keyed on ID. Without this line the object
	' would still be marked new from its constructor, and Save would go down the insert path.
	item.IsNew = False
		' Same choice of user name as in Insert: the web user inside a request, otherwise the
		' thread principal.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub

#End Region

#Region " Columns Struct "
	''' <summary>
	''' Returns the schema column at position 0. These indexes depend entirely on the order of
	''' columns.Add in GetTableSchema; for example, IdColumn reads position 38 because ID is the
	''' 39th block added. Reading through Schema builds the description on first use.
	''' </summary>
	Public Shared ReadOnly Property PeriodoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	Public Shared ReadOnly Property Id_UtilColumn() As TableSchema.TableColumn
		Get
			' Position 2 is the column named ID_Util.
			Return Schema.Columns(2)
		End Get
	End Property
	Public Shared ReadOnly Property ImpA4Column() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	Public Shared ReadOnly Property DrvA4Column() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	Public Shared ReadOnly Property PortA4Column() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
	Public Shared ReadOnly Property ImpA3Column() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	Public Shared ReadOnly Property DrvA3Column() As TableSchema.TableColumn
		Get
			Return Schema.Columns(7)
		End Get
	End Property
	Public Shared ReadOnly Property PortA3Column() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property
	Public Shared ReadOnly Property Id_PostoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(10)
		End Get
	End Property
	Public Shared ReadOnly Property DescrColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(11)
		End Get
	End Property
	Public Shared ReadOnly Property RedeColumn() As TableSchema.TableColumn
		Get
			' Position 12 is Rede, one of the three non-nullable columns.
			Return Schema.Columns(12)
		End Get
	End Property
	Public Shared ReadOnly Property PathServerColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(13)
		End Get
	End Property
	Public Shared ReadOnly Property TempoAltColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(14)
		End Get
	End Property
	Public Shared ReadOnly Property UltimoLoginColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(15)
		End Get
	End Property
	Public Shared ReadOnly Property PathActuaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(16)
		End Get
	End Property
	Public Shared ReadOnly Property LoginActuaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(17)
		End Get
	End Property
	Public Shared ReadOnly Property PasswordActuaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(18)
		End Get
	End Property
	Public Shared ReadOnly Property BackupActuaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(19)
		End Get
	End Property
	Public Shared ReadOnly Property DeferimentoEletronicoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(20)
		End Get
	End Property
	Public Shared ReadOnly Property SmtpColumn() As TableSchema.TableColumn
		Get
			' Position 21 is the upper-case SMTP column.
			Return Schema.Columns(21)
		End Get
	End Property
	Public Shared ReadOnly Property LoginContaMailColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(22)
		End Get
	End Property
	Public Shared ReadOnly Property PasswContaMailColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(23)
		End Get
	End Property
	Public Shared ReadOnly Property AutenticacaoMailColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(24)
		End Get
	End Property
	Public Shared ReadOnly Property TemWingaColumn() As TableSchema.TableColumn
		Get
			' Position 25 is TemWinga, the column carrying the "(0)" default setting.
			Return Schema.Columns(25)
		End Get
	End Property
	Public Shared ReadOnly Property ServidorWinGAColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(26)
		End Get
	End Property
	Public Shared ReadOnly Property TemProfissionalColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(27)
		End Get
	End Property
	Public Shared ReadOnly Property ServidorProfissionalColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(28)
		End Get
	End Property
	Public Shared ReadOnly Property RecibosVencComNumeracaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(29)
		End Get
	End Property
	Public Shared ReadOnly Property RecibosVencRemuneracaoUnicaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(30)
		End Get
	End Property
	Public Shared ReadOnly Property RecibosVencComHorasColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(31)
		End Get
	End Property
	Public Shared ReadOnly Property RecibosVencSeparaSFNColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(32)
		End Get
	End Property
	Public Shared ReadOnly Property RecibosVencMostraCCTColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(33)
		End Get
	End Property
	Public Shared ReadOnly Property NomeBDProfissionalColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(34)
		End Get
	End Property
	Public Shared ReadOnly Property NomeBDAlunosColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(35)
		End Get
	End Property
	Public Shared ReadOnly Property NomeBDIdentColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(36)
		End Get
	End Property
	Public Shared ReadOnly Property NomeBDMISIColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(37)
		End Get
	End Property
	Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
		Get
			' Position 38 is ID, the auto-increment primary key, which sits mid-list rather than
			' first.
			Return Schema.Columns(38)
		End Get
	End Property
	Public Shared ReadOnly Property PortaEmailColumn() As TableSchema.TableColumn
		Get
			' Position 39 follows the key; from here to the end, each index is one more than the
			' count of columns added before it.
			Return Schema.Columns(39)
		End Get
	End Property
	Public Shared ReadOnly Property RecibosVencSitFiscalColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(40)
		End Get
	End Property
	Public Shared ReadOnly Property WebServerSige3Column() As TableSchema.TableColumn
		Get
			Return Schema.Columns(41)
		End Get
	End Property
	Public Shared ReadOnly Property PortalUnicardSIGEColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(42)
		End Get
	End Property
	Public Shared ReadOnly Property PrefixoProcessoExpSigeColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(43)
		End Get
	End Property
	Public Shared ReadOnly Property RecibosVencMostraSempreSRColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(44)
		End Get
	End Property
	Public Shared ReadOnly Property ComunFaltaGestorSupervisorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(45)
		End Get
	End Property
	Public Shared ReadOnly Property EmailsParaComunicacaoFaltasColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(46)
		End Get
	End Property
	Public Shared ReadOnly Property UtilizaGestaoProcessosColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(47)
		End Get
	End Property
	Public Shared ReadOnly Property ToleranciaControloAcessosSigeColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(48)
		End Get
	End Property
	Public Shared ReadOnly Property DispMenuPedidoFaltasColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(49)
		End Get
	End Property
	Public Shared ReadOnly Property DispMenuJustifFaltasColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(50)
		End Get
	End Property
	Public Shared ReadOnly Property DispMenuPedidoFeriasColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(51)
		End Get
	End Property
	Public Shared ReadOnly Property RemetenteAlternativoEmailColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(52)
		End Get
	End Property
	Public Shared ReadOnly Property EmailResponderParaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(53)
		End Get
	End Property
	Public Shared ReadOnly Property Fk_FaltaDefaultSincFaltasDocColumn() As TableSchema.TableColumn
		Get
			' Position 54 is FK_FaltaDefaultSincFaltasDoc, declared without a foreign-key flag.
			Return Schema.Columns(54)
		End Get
	End Property
	Public Shared ReadOnly Property Fk_FaltaDefaultSincAcessosSIGEColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(55)
		End Get
	End Property
	Public Shared ReadOnly Property PedidosFaltasPorGestorColumn() As TableSchema.TableColumn
		Get
			' Position 56 is the last. With 57 columns, indexes run 0 to 56, and a new column
			' appended in GetTableSchema would become 57.
			Return Schema.Columns(56)
		End Get
	End Property
#End Region

#Region " Columns Struct "
	''' <summary>
	''' Holds the exact database column names as shared strings, used by every property getter and
	''' setter and available to callers for LoadByParam or query building. Being Shared, they are
	''' read as Config.Columns.Nome without creating an instance of the structure.
	''' </summary>
	Public Structure Columns
		Dim x As Integer
		Public Shared Periodo As String = "Periodo"
		Public Shared AnoLectivo As String = "AnoLectivo"
		''' <summary>
		''' Holds ID_Util: the database spelling, not the property's Id_Util, is what GetColumnValue
		''' and SetColumnValue receive.
		''' </summary>
		Public Shared Id_Util As String = "ID_Util"
		Public Shared ImpA4 As String = "ImpA4"
		Public Shared DrvA4 As String = "DrvA4"
		Public Shared PortA4 As String = "PortA4"
		Public Shared ImpA3 As String = "ImpA3"
		Public Shared DrvA3 As String = "DrvA3"
		Public Shared PortA3 As String = "PortA3"
		''' <summary>
		''' Holds ID_Posto, again differing in case from the property Id_Posto.
		''' </summary>
		Public Shared Id_Posto As String = "ID_Posto"
		Public Shared Nome As String = "Nome"
		Public Shared Descr As String = "Descr"
		Public Shared Rede As String = "Rede"
		Public Shared PathServer As String = "PathServer"
		Public Shared TempoAlt As String = "TempoAlt"
		Public Shared UltimoLogin As String = "UltimoLogin"
		Public Shared PathActua As String = "PathActua"
		Public Shared LoginActua As String = "LoginActua"
		Public Shared PasswordActua As String = "PasswordActua"
		Public Shared BackupActua As String = "BackupActua"
		Public Shared DeferimentoEletronico As String = "DeferimentoEletronico"
		''' <summary>
		''' Holds the upper-case SMTP, although the field and property are spelled Smtp.
		''' </summary>
		Public Shared Smtp As String = "SMTP"
		Public Shared LoginContaMail As String = "LoginContaMail"
		Public Shared PasswContaMail As String = "PasswContaMail"
		Public Shared AutenticacaoMail As String = "AutenticacaoMail"
		Public Shared TemWinga As String = "TemWinga"
		Public Shared ServidorWinGA As String = "ServidorWinGA"
		Public Shared TemProfissional As String = "TemProfissional"
		Public Shared ServidorProfissional As String = "ServidorProfissional"
		Public Shared RecibosVencComNumeracao As String = "RecibosVencComNumeracao"
		Public Shared RecibosVencRemuneracaoUnica As String = "RecibosVencRemuneracaoUnica"
		Public Shared RecibosVencComHoras As String = "RecibosVencComHoras"
		Public Shared RecibosVencSeparaSFN As String = "RecibosVencSeparaSFN"
		Public Shared RecibosVencMostraCCT As String = "RecibosVencMostraCCT"
		Public Shared NomeBDProfissional As String = "NomeBDProfissional"
		Public Shared NomeBDAlunos As String = "NomeBDAlunos"
		Public Shared NomeBDIdent As String = "NomeBDIdent"
		Public Shared NomeBDMISI As String = "NomeBDMISI"
		''' <summary>
		''' Holds ID, the primary-key column name used by the Id property.
		''' </summary>
		Public Shared Id As String = "ID"
		Public Shared PortaEmail As String = "PortaEmail"
		Public Shared RecibosVencSitFiscal As String = "RecibosVencSitFiscal"
		Public Shared WebServerSige3 As String = "WebServerSige3"
		Public Shared PortalUnicardSIGE As String = "PortalUnicardSIGE"
		Public Shared PrefixoProcessoExpSige As String = "PrefixoProcessoExpSige"
		Public Shared RecibosVencMostraSempreSR As String = "RecibosVencMostraSempreSR"
		Public Shared ComunFaltaGestorSupervisor As String = "ComunFaltaGestorSupervisor"
		Public Shared EmailsParaComunicacaoFaltas As String = "EmailsParaComunicacaoFaltas"
		Public Shared UtilizaGestaoProcessos As String = "UtilizaGestaoProcessos"
		Public Shared ToleranciaControloAcessosSige As String = "ToleranciaControloAcessosSige"
		Public Shared DispMenuPedidoFaltas As String = "DispMenuPedidoFaltas"
		Public Shared DispMenuJustifFaltas As String = "DispMenuJustifFaltas"
		Public Shared DispMenuPedidoFerias As String = "DispMenuPedidoFerias"
		Public Shared RemetenteAlternativoEmail As String = "RemetenteAlternativoEmail"
		Public Shared EmailResponderPara As String = "EmailResponderPara"
		''' <summary>
		''' Holds the FK_ prefix in upper case, while the field and property use Fk_.
		''' </summary>
		Public Shared Fk_FaltaDefaultSincFaltasDoc As String = "FK_FaltaDefaultSincFaltasDoc"
		Public Shared Fk_FaltaDefaultSincAcessosSIGE As String = "FK_FaltaDefaultSincAcessosSIGE"
		''' <summary>
		''' The last name corresponds to schema position 56; each name here must match the
		''' ColumnName set in GetTableSchema for its column, or lookups by name will not find that
		''' column.
		''' </summary>
		Public Shared PedidosFaltasPorGestor As String = "PedidosFaltasPorGestor"
	End Structure
#End Region

End Class
End Namespace
