' Wraps one database table of justification records as a SubSonic ActiveRecord, so that each
' instance is one row and the shared members describe and query the whole table. The table schema
' is built once, lazily. It is stored in BaseSchema and also registered with the named data
' provider, and every constructor, Schema and the typed column accessors go through it. The
' properties read and write row values through GetColumnValue and SetColumnValue, keyed by the
' names in the Columns structure. Nullable non-string columns are exposed as plain values with a
' fallback default, plus a HasValue companion. The shared Insert and Update methods fill a fresh
' instance and save it under the current user's name.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' This is an ActiveRecord class which wraps the JustificacoesWeb table.
	''' </summary>
    <Serializable> _
	Public Class JustificacoesWeb
		Inherits ActiveRecord(Of JustificacoesWeb)
    
        #Region ".ctors and Default Settings"
    
		''' <summary>
		''' Builds the schema first, then applies the column defaults, then marks the row as new so
		''' that a later Save issues an insert.
		''' </summary>
		Public Sub New()
			SetSQLProps()
            InitSetDefaults()
			MarkNew()
		End Sub
        
		''' <summary>
		''' Applies the database defaults only when the flag is set. Unlike the other constructors,
		''' this path never calls SetDefaults, so with False the row starts with no defaults applied
		''' at all.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		''' <summary>
		''' Exists only to forward to the base SetDefaults, and is shared by the parameterless, key
		''' and column/value constructors.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub


		''' <summary>
		''' The schema must exist before LoadByKey runs, because loading resolves the primary key
		''' column from the table definition that SetSQLProps registers.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
            InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' The column name is matched against the schema column names, so callers should pass the
		''' values in Columns (for example Columns.Id_Falta, which is "ID_Falta") rather than the
		''' property names.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
            InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor calls this first, so the schema is guaranteed to be in place before
		''' any column value is read, written or loaded.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
	    
		''' <summary>
		''' Builds the schema on first access when BaseSchema is still empty. This lets shared
		''' callers such as CreateQuery or the typed column accessors work before any instance
		''' exists.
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
		''' The IsSchemaInitialized guard makes the build run only once, and later calls do nothing.
		''' The order in which the columns are added matters: the typed column accessors below fetch
		''' them by position, 0 through 13.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim tableDef As TableSchema.Table = New TableSchema.Table("JustificacoesWeb", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				' Starts with an empty column collection, and the column blocks below fill it in
				' order.
				tableDef.Columns = New TableSchema.TableColumnCollection()
				tableDef.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_JustificacaoWeb As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
				colvarPk_JustificacaoWeb.ColumnName = "PK_JustificacaoWeb"
				colvarPk_JustificacaoWeb.DataType = DbType.Int32
				colvarPk_JustificacaoWeb.MaxLength = 0
				' The database assigns the key on insert, which is why Insert never sets
				' Pk_JustificacaoWeb and only Update supplies it.
				colvarPk_JustificacaoWeb.AutoIncrement = True
				colvarPk_JustificacaoWeb.IsNullable = False
				colvarPk_JustificacaoWeb.IsPrimaryKey = True
				colvarPk_JustificacaoWeb.IsForeignKey = False
				colvarPk_JustificacaoWeb.IsReadOnly = False
				
				tableDef.Columns.Add(colvarPk_JustificacaoWeb)
				
				' Every column after the key is nullable. The integer, date and boolean ones
				' therefore get HasValue companion properties, which let callers tell a stored
				' null apart from the fallback value.
				Dim colvarId_Funcionario As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
				colvarId_Funcionario.ColumnName = "ID_Funcionario"
				colvarId_Funcionario.DataType = DbType.Int32
				colvarId_Funcionario.MaxLength = 0
				colvarId_Funcionario.AutoIncrement = false
				colvarId_Funcionario.IsNullable = True
				colvarId_Funcionario.IsPrimaryKey = false
				colvarId_Funcionario.IsForeignKey = false
				colvarId_Funcionario.IsReadOnly = false
				
				tableDef.Columns.Add(colvarId_Funcionario)
				
				Dim colvarId_FaltaFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
				colvarId_FaltaFuncionario.ColumnName = "ID_FaltaFuncionario"
				colvarId_FaltaFuncionario.DataType = DbType.Int32
				colvarId_FaltaFuncionario.MaxLength = 0
				colvarId_FaltaFuncionario.AutoIncrement = false
				colvarId_FaltaFuncionario.IsNullable = True
				colvarId_FaltaFuncionario.IsPrimaryKey = false
				colvarId_FaltaFuncionario.IsForeignKey = false
				colvarId_FaltaFuncionario.IsReadOnly = false
				
				tableDef.Columns.Add(colvarId_FaltaFuncionario)
				
				Dim colvarId_Falta As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
				colvarId_Falta.ColumnName = "ID_Falta"
				colvarId_Falta.DataType = DbType.Int32
				colvarId_Falta.MaxLength = 0
				colvarId_Falta.AutoIncrement = false
				colvarId_Falta.IsNullable = True
				colvarId_Falta.IsPrimaryKey = false
				colvarId_Falta.IsForeignKey = false
				colvarId_Falta.IsReadOnly = false
				
				tableDef.Columns.Add(colvarId_Falta)
				
				Dim colvarData_Falta As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
				colvarData_Falta.ColumnName = "Data_Falta"
				colvarData_Falta.DataType = DbType.DateTime
				colvarData_Falta.MaxLength = 0
				colvarData_Falta.AutoIncrement = false
				colvarData_Falta.IsNullable = True
				colvarData_Falta.IsPrimaryKey = false
				colvarData_Falta.IsForeignKey = false
				colvarData_Falta.IsReadOnly = false
				
				tableDef.Columns.Add(colvarData_Falta)
				
				Dim colvarArtigo As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
				colvarArtigo.ColumnName = "Artigo"
				colvarArtigo.DataType = DbType.String
				' Artigo is the only text column declared as DbType.String, a Unicode parameter,
				' and its length is limited to 10. The other text columns use DbType.AnsiString.
				colvarArtigo.MaxLength = 10
				colvarArtigo.AutoIncrement = false
				colvarArtigo.IsNullable = True
				colvarArtigo.IsPrimaryKey = false
				colvarArtigo.IsForeignKey = false
				colvarArtigo.IsReadOnly = false
				
				tableDef.Columns.Add(colvarArtigo)
				
				Dim colvarDiurno As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
				colvarDiurno.ColumnName = "Diurno"
				colvarDiurno.DataType = DbType.Boolean
				colvarDiurno.MaxLength = 0
				colvarDiurno.AutoIncrement = false
				colvarDiurno.IsNullable = True
				colvarDiurno.IsPrimaryKey = false
				colvarDiurno.IsForeignKey = false
				colvarDiurno.IsReadOnly = false
				
				tableDef.Columns.Add(colvarDiurno)
				
				Dim colvarMotivo As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
				colvarMotivo.ColumnName = "Motivo"
				' AnsiString with a 255 limit. Values are sent as non-Unicode text, so the column
				' length bounds what can be saved.
				colvarMotivo.DataType = DbType.AnsiString
				colvarMotivo.MaxLength = 255
				colvarMotivo.AutoIncrement = false
				colvarMotivo.IsNullable = True
				colvarMotivo.IsPrimaryKey = false
				colvarMotivo.IsForeignKey = false
				colvarMotivo.IsReadOnly = false
				
				tableDef.Columns.Add(colvarMotivo)
				
				Dim colvarData_Justificacao As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
				colvarData_Justificacao.ColumnName = "Data_Justificacao"
				colvarData_Justificacao.DataType = DbType.DateTime
				colvarData_Justificacao.MaxLength = 0
				colvarData_Justificacao.AutoIncrement = false
				colvarData_Justificacao.IsNullable = True
				colvarData_Justificacao.IsPrimaryKey = false
				colvarData_Justificacao.IsForeignKey = false
				colvarData_Justificacao.IsReadOnly = false
				
				tableDef.Columns.Add(colvarData_Justificacao)
				
				Dim colvarCedulaMedico As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
				colvarCedulaMedico.ColumnName = "CedulaMedico"
				colvarCedulaMedico.DataType = DbType.AnsiString
				colvarCedulaMedico.MaxLength = 50
				colvarCedulaMedico.AutoIncrement = false
				colvarCedulaMedico.IsNullable = True
				colvarCedulaMedico.IsPrimaryKey = false
				colvarCedulaMedico.IsForeignKey = false
				colvarCedulaMedico.IsReadOnly = false
				
				tableDef.Columns.Add(colvarCedulaMedico)
				
				Dim colvarConvencao As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
				colvarConvencao.ColumnName = "Convencao"
				colvarConvencao.DataType = DbType.Int32
				colvarConvencao.MaxLength = 0
				colvarConvencao.AutoIncrement = false
				colvarConvencao.IsNullable = True
				colvarConvencao.IsPrimaryKey = false
				colvarConvencao.IsForeignKey = false
				colvarConvencao.IsReadOnly = false
				
				tableDef.Columns.Add(colvarConvencao)
				
				Dim colvarNumConvencao As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
				colvarNumConvencao.ColumnName = "NumConvencao"
				colvarNumConvencao.DataType = DbType.AnsiString
				colvarNumConvencao.MaxLength = 50
				colvarNumConvencao.AutoIncrement = false
				colvarNumConvencao.IsNullable = True
				colvarNumConvencao.IsPrimaryKey = false
				colvarNumConvencao.IsForeignKey = false
				colvarNumConvencao.IsReadOnly = false
				
				tableDef.Columns.Add(colvarNumConvencao)
				
				Dim colvarCentroSaudeCodigo As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
				colvarCentroSaudeCodigo.ColumnName = "CentroSaudeCodigo"
				colvarCentroSaudeCodigo.DataType = DbType.AnsiString
				colvarCentroSaudeCodigo.MaxLength = 50
				colvarCentroSaudeCodigo.AutoIncrement = false
				colvarCentroSaudeCodigo.IsNullable = True
				colvarCentroSaudeCodigo.IsPrimaryKey = false
				colvarCentroSaudeCodigo.IsForeignKey = false
				colvarCentroSaudeCodigo.IsReadOnly = false
				
				tableDef.Columns.Add(colvarCentroSaudeCodigo)
				
				Dim colvarCentroSaudeDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
				colvarCentroSaudeDescricao.ColumnName = "CentroSaudeDescricao"
				colvarCentroSaudeDescricao.DataType = DbType.AnsiString
				colvarCentroSaudeDescricao.MaxLength = 255
				colvarCentroSaudeDescricao.AutoIncrement = false
				colvarCentroSaudeDescricao.IsNullable = True
				colvarCentroSaudeDescricao.IsPrimaryKey = false
				colvarCentroSaudeDescricao.IsForeignKey = false
				colvarCentroSaudeDescricao.IsReadOnly = false
				
				tableDef.Columns.Add(colvarCentroSaudeDescricao)
				
				' BaseSchema is set before the provider registration, so Schema returns this
				' definition from here on. The registration under the table name lets queries
				' built elsewhere resolve the table.
				BaseSchema = tableDef
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("JustificacoesWeb",tableDef)
			End If
		End Sub
		
		#End Region
    
    	#Region "Query Accessor"
		''' <summary>
		''' Builds a query over this table from Schema, which also triggers the schema build when
		''' nothing has built it yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		<XmlAttribute("Pk_JustificacaoWeb")> _
		Public Property Pk_JustificacaoWeb As Integer
			Get
				' The key column is not nullable, so it is read as a plain Integer with no
				' fallback.
				Return GetColumnValue(Of Integer)(Columns.Pk_JustificacaoWeb)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_JustificacaoWeb, value)
			End Set
		End Property
		
		<XmlAttribute("Id_Funcionario")> _
		Public Property Id_Funcionario As Integer
			Get
                ' A database null comes back as 0, so 0 here may mean either a stored 0 or no
                ' value; use Id_FuncionarioHasValue to tell them apart.
                Dim valResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Funcionario)
                If valResult.HasValue Then
                    Return valResult.Value
                Else
                    Return 0
                End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Id_Funcionario, value)
			End Set
		End Property
		
		''' <summary>
		''' The setter never writes a value over existing data. False clears the column to null.
		''' True only fills a null column with 0, so a column holding 7 stays 7, while a null column
		''' becomes 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property Id_FuncionarioHasValue As Boolean
			Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Funcionario).HasValue Then
                    Return True
                Else
                    Return False
                End If
			End Get
			Set(value As Boolean)
                Dim valResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Funcionario)
                If Not value Then
                    SetColumnValue(Columns.Id_Funcionario, Nothing)
                ElseIf value And Not valResult.HasValue Then
                    ' The placeholder 0 matches the getter's fallback, so after setting True the
                    ' getter reads the same value it showed while the column was null.
                    SetColumnValue(Columns.Id_Funcionario, 0)
                End If
			End Set
		End Property
		
		<XmlAttribute("Id_FaltaFuncionario")> _
		Public Property Id_FaltaFuncionario As Integer
			Get
                ' Reads the column the same way as Id_Funcionario: null is returned as 0.
                Dim valResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_FaltaFuncionario)
                If valResult.HasValue Then
                    Return valResult.Value
                Else
                    Return 0
                End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Id_FaltaFuncionario, value)
			End Set
		End Property
		
		''' <summary>
		''' Follows the same rules as Id_FuncionarioHasValue: False clears the column, and True
		''' writes 0 only when the column is currently null.
		''' </summary>
		<XmlIgnore()> _
		Public Property Id_FaltaFuncionarioHasValue As Boolean
			Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Id_FaltaFuncionario).HasValue Then
                    Return True
                Else
                    Return False
                End If
			End Get
			Set(value As Boolean)
                Dim valResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_FaltaFuncionario)
                If Not value Then
                    SetColumnValue(Columns.Id_FaltaFuncionario, Nothing)
                ElseIf value And Not valResult.HasValue Then
                    SetColumnValue(Columns.Id_FaltaFuncionario, 0)
                End If
			End Set
		End Property
		
		<XmlAttribute("Id_Falta")> _
		Public Property Id_Falta As Integer
			Get
                ' A null falta id is returned as 0. Check Id_FaltaHasValue to tell a stored 0
                ' apart from a missing value.
                Dim valResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Falta)
                If valResult.HasValue Then
                    Return valResult.Value
                Else
                    Return 0
                End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Id_Falta, value)
			End Set
		End Property
		
		''' <summary>
		''' False writes null. True leaves an existing id untouched and only puts 0 into an empty
		''' column.
		''' </summary>
		<XmlIgnore()> _
		Public Property Id_FaltaHasValue As Boolean
			Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Falta).HasValue Then
                    Return True
                Else
                    Return False
                End If
			End Get
			Set(value As Boolean)
                Dim valResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_Falta)
                If Not value Then
                    SetColumnValue(Columns.Id_Falta, Nothing)
                ElseIf value And Not valResult.HasValue Then
                    SetColumnValue(Columns.Id_Falta, 0)
                End If
			End Set
		End Property
		
		<XmlAttribute("Data_Falta")> _
		Public Property Data_Falta As DateTime
			Get
                ' A null date is returned as the fixed date 1900-01-01 rather than
                ' DateTime.MinValue, so callers comparing against a "no date" value must use that
                ' date or Data_FaltaHasValue.
                Dim valResult As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Falta)
                If valResult.HasValue Then
                    Return valResult.Value
                Else
                    Return New DateTime(1900, 1, 1)
                End If
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.Data_Falta, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Data_FaltaHasValue As Boolean
			Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Falta).HasValue Then
                    Return True
                Else
                    Return False
                End If
			End Get
			Set(value As Boolean)
                Dim valResult As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Falta)
                If Not value Then
                    SetColumnValue(Columns.Data_Falta, Nothing)
                ElseIf value And Not valResult.HasValue Then
                    ' Writes the same 1900-01-01 fallback that the getter returns, so turning
                    ' HasValue on for an empty column does not change what Data_Falta reads.
                    SetColumnValue(Columns.Data_Falta, New DateTime(1900, 1, 1))
                End If
			End Set
		End Property
		
		<XmlAttribute("Artigo")> _
		Public Property Artigo As [String]
			Get
				' Text columns have no fallback and no HasValue companion: a database null comes
				' back as Nothing.
				Return GetColumnValue(Of [String])(Columns.Artigo)
			End Get
			Set(value As [String])
				SetColumnValue(Columns.Artigo, value)
			End Set
		End Property
		
		<XmlAttribute("Diurno")> _
		Public Property Diurno As Boolean
			Get
                ' A null flag reads as False, the same as a stored False; DiurnoHasValue is the
                ' only way to tell them apart.
                Dim valResult As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Diurno)
                If valResult.HasValue Then
                    Return valResult.Value
                Else
                    Return False
                End If
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.Diurno, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DiurnoHasValue As Boolean
			Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.Diurno).HasValue Then
                    Return True
                Else
                    Return False
                End If
			End Get
			Set(value As Boolean)
                Dim valResult As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Diurno)
                If Not value Then
                    SetColumnValue(Columns.Diurno, Nothing)
                ElseIf value And Not valResult.HasValue Then
                    ' Fills an empty flag with False to match the getter's fallback, and leaves an
                    ' existing True or False as it is.
                    SetColumnValue(Columns.Diurno, False)
                End If
			End Set
		End Property
		
		<XmlAttribute("Motivo")> _
		Public Property Motivo As [String]
			Get
				Return GetColumnValue(Of [String])(Columns.Motivo)
			End Get
			Set(value As [String])
				SetColumnValue(Columns.Motivo, value)
			End Set
		End Property
		
		<XmlAttribute("Data_Justificacao")> _
		Public Property Data_Justificacao As DateTime
			Get
                ' Like Data_Falta, a null justification date is returned as 1900-01-01.
                Dim valResult As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Justificacao)
                If valResult.HasValue Then
                    Return valResult.Value
                Else
                    Return New DateTime(1900, 1, 1)
                End If
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.Data_Justificacao, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Data_JustificacaoHasValue As Boolean
			Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Justificacao).HasValue Then
                    Return True
                Else
                    Return False
                End If
			End Get
			Set(value As Boolean)
                ' False clears the date. True writes 1900-01-01 only when no date is stored yet.
                Dim valResult As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data_Justificacao)
                If Not value Then
                    SetColumnValue(Columns.Data_Justificacao, Nothing)
                ElseIf value And Not valResult.HasValue Then
                    SetColumnValue(Columns.Data_Justificacao, New DateTime(1900, 1, 1))
                End If
			End Set
		End Property
		
		<XmlAttribute("CedulaMedico")> _
		Public Property CedulaMedico As [String]
			Get
				Return GetColumnValue(Of [String])(Columns.CedulaMedico)
			End Get
			Set(value As [String])
				SetColumnValue(Columns.CedulaMedico, value)
			End Set
		End Property
		
		<XmlAttribute("Convencao")> _
		Public Property Convencao As Integer
			Get
                ' A null Convencao is returned as 0.
                Dim valResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Convencao)
                If valResult.HasValue Then
                    Return valResult.Value
                Else
                    Return 0
                End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Convencao, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ConvencaoHasValue As Boolean
			Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Convencao).HasValue Then
                    Return True
                Else
                    Return False
                End If
			End Get
			Set(value As Boolean)
                ' False clears the column. True writes 0 only when the column is empty, so a
                ' stored value such as 3 is kept.
                Dim valResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Convencao)
                If Not value Then
                    SetColumnValue(Columns.Convencao, Nothing)
                ElseIf value And Not valResult.HasValue Then
                    SetColumnValue(Columns.Convencao, 0)
                End If
			End Set
		End Property
		
		<XmlAttribute("NumConvencao")> _
		Public Property NumConvencao As [String]
			Get
				' Returned as stored, Nothing included; the 50-character schema limit is not
				' checked here.
				Return GetColumnValue(Of [String])(Columns.NumConvencao)
			End Get
			Set(value As [String])
				SetColumnValue(Columns.NumConvencao, value)
			End Set
		End Property
		
		<XmlAttribute("CentroSaudeCodigo")> _
		Public Property CentroSaudeCodigo As [String]
			Get
				Return GetColumnValue(Of [String])(Columns.CentroSaudeCodigo)
			End Get
			Set(value As [String])
				SetColumnValue(Columns.CentroSaudeCodigo, value)
			End Set
		End Property
		
		<XmlAttribute("CentroSaudeDescricao")> _
		Public Property CentroSaudeDescricao As [String]
			Get
				Return GetColumnValue(Of [String])(Columns.CentroSaudeDescricao)
			End Get
			Set(value As [String])
				SetColumnValue(Columns.CentroSaudeDescricao, value)
			End Set
		End Property
		
		#End Region
		
		
		
		#Region "Shared DB Methods"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
		Public Shared Sub Insert(varId_Funcionario As Integer, varId_FaltaFuncionario As Integer, varId_Falta As Integer, varData_Falta As DateTime, varArtigo As [String], varDiurno As Boolean, varMotivo As [String], varData_Justificacao As DateTime, varCedulaMedico As [String], varConvencao As Integer, varNumConvencao As [String], varCentroSaudeCodigo As [String], varCentroSaudeDescricao As [String])
			' Every non-key column is assigned through its typed setter, which always passes a
			' non-null value. Through Insert, the integer, date and boolean columns are therefore
			' always stored as values and never as null: an Id_Falta of 0 is saved as 0. The key
			' is left for the database to assign.
			Dim item As New JustificacoesWeb()
			
			item.Id_Funcionario = varId_Funcionario
			
			item.Id_FaltaFuncionario = varId_FaltaFuncionario
			
			item.Id_Falta = varId_Falta
			
			item.Data_Falta = varData_Falta
			
			item.Artigo = varArtigo
			
			item.Diurno = varDiurno
			
			item.Motivo = varMotivo
			
			item.Data_Justificacao = varData_Justificacao
			
			item.CedulaMedico = varCedulaMedico
			
			item.Convencao = varConvencao
			
			item.NumConvencao = varNumConvencao
			
			item.CentroSaudeCodigo = varCentroSaudeCodigo
			
			item.CentroSaudeDescricao = varCentroSaudeDescricao




            ' Save receives an audit user name: the name of the web request's user when running
            ' inside an HTTP request, and otherwise the current thread principal's name.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
		Public Shared Sub Update(varPk_JustificacaoWeb As Integer, varId_Funcionario As Integer, varId_FaltaFuncionario As Integer, varId_Falta As Integer, varData_Falta As DateTime, varArtigo As [String], varDiurno As Boolean, varMotivo As [String], varData_Justificacao As DateTime, varCedulaMedico As [String], varConvencao As Integer, varNumConvencao As [String], varCentroSaudeCodigo As [String], varCentroSaudeDescricao As [String])
			' The item is created with the parameterless constructor, so it starts out marked new
			' and nothing is loaded from the database. Every column in the row, the key included,
			' is overwritten from the arguments.
			Dim item As New JustificacoesWeb()
			
			item.Pk_JustificacaoWeb = varPk_JustificacaoWeb
			
			item.Id_Funcionario = varId_Funcionario
			
			item.Id_FaltaFuncionario = varId_FaltaFuncionario
			
			item.Id_Falta = varId_Falta
			
			item.Data_Falta = varData_Falta
			
			item.Artigo = varArtigo
			
			item.Diurno = varDiurno
			
			item.Motivo = varMotivo
			
			item.Data_Justificacao = varData_Justificacao
			
			item.CedulaMedico = varCedulaMedico
			
			item.Convencao = varConvencao
			
			item.NumConvencao = varNumConvencao
			
			item.CentroSaudeCodigo = varCentroSaudeCodigo
			
			item.CentroSaudeDescricao = varCentroSaudeDescricao


            ' Clearing IsNew is what makes Save issue an update of the row with key
            ' varPk_JustificacaoWeb instead of inserting a new row.
            item.IsNew = False
			
            ' The user name is chosen the same way as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
		''' <summary>
		''' The typed column accessors index Schema.Columns by position, so each index depends on
		''' the order of the Add calls in GetTableSchema. For example, index 0 is the key and index
		''' 13 is CentroSaudeDescricao.
		''' </summary>
		Public Shared ReadOnly Property Pk_JustificacaoWebColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Id_FuncionarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Id_FaltaFuncionarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property Id_FaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Data_FaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property ArtigoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property DiurnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property MotivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property Data_JustificacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property CedulaMedicoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property ConvencaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumConvencaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property CentroSaudeCodigoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property CentroSaudeDescricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		#End Region
    
        #Region "Columns Struct"
		''' <summary>
		''' Shared strings hold the exact database column names, which can differ in case from the
		''' property names: the property Pk_JustificacaoWeb maps to "PK_JustificacaoWeb". These
		''' strings are the keys that GetColumnValue and SetColumnValue use.
		''' </summary>
		Public Structure Columns 
		
			''' <summary>
			''' A Visual Basic Structure must declare at least one non-shared member, and this field
			''' satisfies that rule, since all the other members are shared.
			''' </summary>
			Dim x As Integer
			
			 Public Shared Pk_JustificacaoWeb As [String] = "PK_JustificacaoWeb"
			 Public Shared Id_Funcionario As [String] = "ID_Funcionario"
			 Public Shared Id_FaltaFuncionario As [String] = "ID_FaltaFuncionario"
			 Public Shared Id_Falta As [String] = "ID_Falta"
			 Public Shared Data_Falta As [String] = "Data_Falta"
			 Public Shared Artigo As [String] = "Artigo"
			 Public Shared Diurno As [String] = "Diurno"
			 Public Shared Motivo As [String] = "Motivo"
			 Public Shared Data_Justificacao As [String] = "Data_Justificacao"
			 Public Shared CedulaMedico As [String] = "CedulaMedico"
			 Public Shared Convencao As [String] = "Convencao"
			 Public Shared NumConvencao As [String] = "NumConvencao"
			 Public Shared CentroSaudeCodigo As [String] = "CentroSaudeCodigo"
			 Public Shared CentroSaudeDescricao As [String] = "CentroSaudeDescricao"
			
		End Structure
		#End Region
	End Class
End Namespace
