' Maps rows of the dbo.S_Sumario table onto Sumario objects through SubSonic's ActiveRecord base.
' Every constructor first calls SetSQLProps, which builds the table schema once per process and
' registers it with the "SubSonicProviderEFA" provider. The Schema, CreateQuery and typed column
' properties read that same shared schema. Instance properties read and write column values by the
' names held in the Columns structure. The shared Insert and Update methods build a record from
' loose arguments and save it under the current user's name, and the column order set in
' GetTableSchema is what the typed column properties index into.
Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALEducacaoFormacaoAdultos
#Region " Sumario "
	''' <summary>
	''' This is an ActiveRecord class which wraps the S_Sumario table.
	''' </summary>
	<Serializable()> _
	Public Class Sumario
		Inherits ActiveRecord(Of Sumario)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an empty record: SetSQLProps runs first so the schema exists before code-side
		''' defaults are applied, and MarkNew makes a later Save insert rather than update.
		''' </summary>
		Public Sub New()
		  SetSQLProps
		  InitSetDefaults
		  MarkNew
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is True, ForceDefaults applies the database defaults. When it
		''' is False, no defaults are set at all, unlike the parameterless constructor, and the
		''' record is still marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
		  SetSQLProps
          If useDatabaseDefaults Then
            ForceDefaults
          End If
		  MarkNew
		End Sub

		''' <summary>
		''' Single call point for the base SetDefaults, shared by the constructors that apply
		''' code-side defaults.
		''' </summary>
		Private Sub InitSetDefaults()
		  SetDefaults
		End Sub
		
		''' <summary>
		''' Loads the row whose primary key (Pk_sumario) equals keyID; defaults are set first and
		''' then overwritten by whatever the load brings back.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
		  SetSQLProps
		  InitSetDefaults
		  LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' Loads by any column name and value, e.g. New Sumario("NumSumario", 3) loads a row whose
		''' NumSumario is 3; the strings in Columns give names that match the schema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		  SetSQLProps
		  InitSetDefaults
		  LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared entry point used by every constructor and by the Schema getter; it only delegates
		''' to GetTableSchema, which does nothing after the first build.
		''' </summary>
		Protected Shared Sub SetSQLProps()
		  GetTableSchema
		End Sub
		
		#End Region
		
		#Region "Schema accessor"
		''' <summary>
		''' Builds the schema lazily if no constructor has run yet, so shared callers such as
		''' CreateQuery or the typed column properties work before any instance exists.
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
		''' Builds the column definitions for S_Sumario once, guarded by IsSchemaInitialized, then
		''' stores them in BaseSchema and registers them with the provider. The order of the
		''' Columns.Add calls fixes each column's index: Pk_sumario is 0 and FK_Professor is 12,
		''' matching the typed column properties. Inserting or reordering a column here means
		''' updating those indexes too.
		''' </summary>
		Private Shared Sub GetTableSchema() 
			If Not IsSchemaInitialized Then
                 'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("S_Sumario", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo" 

                ' Identity primary key: AutoIncrement means the database assigns it on insert,
                ' which is why Insert takes no key argument. The column name is spelled with a
                ' lower-case s.
                Dim colvarPkSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarPkSumario.ColumnName = "Pk_sumario"
                colvarPkSumario.DataType = DbType.Int32
                colvarPkSumario.MaxLength = 0
                colvarPkSumario.AutoIncrement = True
                colvarPkSumario.IsNullable = False
                colvarPkSumario.IsPrimaryKey = True
                colvarPkSumario.IsForeignKey = False
                colvarPkSumario.IsReadOnly = False
                schemaTable.Columns.Add(colvarPkSumario)

                Dim colvarNumSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNumSumario.ColumnName = "NumSumario"
                colvarNumSumario.DataType = DbType.Int32
                colvarNumSumario.MaxLength = 0
                colvarNumSumario.AutoIncrement = False
                colvarNumSumario.IsNullable = False
                colvarNumSumario.IsPrimaryKey = False
                colvarNumSumario.IsForeignKey = False
                colvarNumSumario.IsReadOnly = False
                schemaTable.Columns.Add(colvarNumSumario)

                ' Fk_Modulo is declared non-nullable, so its property returns a plain Integer with
                ' no HasValue companion, unlike FK_Turma, FK_Disciplina and FK_Professor.
                Dim colvarFk_Modulo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFk_Modulo.ColumnName = "Fk_Modulo"
                colvarFk_Modulo.DataType = DbType.Int32
                colvarFk_Modulo.MaxLength = 0
                colvarFk_Modulo.AutoIncrement = False
                colvarFk_Modulo.IsNullable = False
                colvarFk_Modulo.IsPrimaryKey = False
                colvarFk_Modulo.IsForeignKey = False
                colvarFk_Modulo.IsReadOnly = False
                schemaTable.Columns.Add(colvarFk_Modulo)

                ' Data is required; the HoraInicio and HoraFim columns below are stored as
                ' non-Unicode text (AnsiString) of up to 50 characters, not as time values.
                Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarData.ColumnName = "Data"
                colvarData.DataType = DbType.DateTime
                colvarData.MaxLength = 0
                colvarData.AutoIncrement = False
                colvarData.IsNullable = False
                colvarData.IsPrimaryKey = False
                colvarData.IsForeignKey = False
                colvarData.IsReadOnly = False
                schemaTable.Columns.Add(colvarData)

                Dim colvarHoraInicio As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarHoraInicio.ColumnName = "HoraInicio"
                colvarHoraInicio.DataType = DbType.AnsiString
                colvarHoraInicio.MaxLength = 50
                colvarHoraInicio.AutoIncrement = False
                colvarHoraInicio.IsNullable = True
                colvarHoraInicio.IsPrimaryKey = False
                colvarHoraInicio.IsForeignKey = False
                colvarHoraInicio.IsReadOnly = False
                schemaTable.Columns.Add(colvarHoraInicio)

                Dim colvarHoraFim As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarHoraFim.ColumnName = "HoraFim"
                colvarHoraFim.DataType = DbType.AnsiString
                colvarHoraFim.MaxLength = 50
                colvarHoraFim.AutoIncrement = False
                colvarHoraFim.IsNullable = True
                colvarHoraFim.IsPrimaryKey = False
                colvarHoraFim.IsForeignKey = False
                colvarHoraFim.IsReadOnly = False
                schemaTable.Columns.Add(colvarHoraFim)

                ' Tempos is the first nullable integer column; its property turns NULL into 0, and
                ' TemposHasValue exposes the difference.
                Dim colvarTempos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTempos.ColumnName = "Tempos"
                colvarTempos.DataType = DbType.Int32
                colvarTempos.MaxLength = 0
                colvarTempos.AutoIncrement = False
                colvarTempos.IsNullable = True
                colvarTempos.IsPrimaryKey = False
                colvarTempos.IsForeignKey = False
                colvarTempos.IsReadOnly = False
                schemaTable.Columns.Add(colvarTempos)

                ' MaxLength Integer.MaxValue gives this text column no length limit in the schema.
                ' The instance property for it is SumarioX, mapped through Columns.SumarioX.
                Dim colvarSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSumario.ColumnName = "Sumario"
                colvarSumario.DataType = DbType.AnsiString
                colvarSumario.MaxLength = Integer.MaxValue
                colvarSumario.AutoIncrement = False
                colvarSumario.IsNullable = True
                colvarSumario.IsPrimaryKey = False
                colvarSumario.IsForeignKey = False
                colvarSumario.IsReadOnly = False
                schemaTable.Columns.Add(colvarSumario)

                ' TipoModulo is the only Unicode (DbType.String) text column; the other text
                ' columns are AnsiString.
                Dim colvarTipoModulo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTipoModulo.ColumnName = "TipoModulo"
                colvarTipoModulo.DataType = DbType.String
                colvarTipoModulo.MaxLength = 250
                colvarTipoModulo.AutoIncrement = False
                colvarTipoModulo.IsNullable = True
                colvarTipoModulo.IsPrimaryKey = False
                colvarTipoModulo.IsForeignKey = False
                colvarTipoModulo.IsReadOnly = False
                schemaTable.Columns.Add(colvarTipoModulo)

                Dim colvarNomeProfessor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNomeProfessor.ColumnName = "NomeProfessor"
                colvarNomeProfessor.DataType = DbType.AnsiString
                colvarNomeProfessor.MaxLength = 500
                colvarNomeProfessor.AutoIncrement = False
                colvarNomeProfessor.IsNullable = True
                colvarNomeProfessor.IsPrimaryKey = False
                colvarNomeProfessor.IsForeignKey = False
                colvarNomeProfessor.IsReadOnly = False
                schemaTable.Columns.Add(colvarNomeProfessor)

                Dim colvarFk_Turma As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFk_Turma.ColumnName = "FK_Turma"
                colvarFk_Turma.DataType = DbType.Int32
                colvarFk_Turma.MaxLength = 0
                colvarFk_Turma.AutoIncrement = False
                colvarFk_Turma.IsNullable = True
                colvarFk_Turma.IsPrimaryKey = False
                colvarFk_Turma.IsForeignKey = False
                colvarFk_Turma.IsReadOnly = False
                schemaTable.Columns.Add(colvarFk_Turma)

                Dim colvarFk_Disciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFk_Disciplina.ColumnName = "FK_Disciplina"
                colvarFk_Disciplina.DataType = DbType.Int32
                colvarFk_Disciplina.MaxLength = 0
                colvarFk_Disciplina.AutoIncrement = False
                colvarFk_Disciplina.IsNullable = True
                colvarFk_Disciplina.IsPrimaryKey = False
                colvarFk_Disciplina.IsForeignKey = False
                colvarFk_Disciplina.IsReadOnly = False
                schemaTable.Columns.Add(colvarFk_Disciplina)

                Dim colvarFk_Professor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFk_Professor.ColumnName = "FK_Professor"
                colvarFk_Professor.DataType = DbType.Int32
                colvarFk_Professor.MaxLength = 0
                colvarFk_Professor.AutoIncrement = False
                colvarFk_Professor.IsNullable = True
                colvarFk_Professor.IsPrimaryKey = False
                colvarFk_Professor.IsForeignKey = False
                colvarFk_Professor.IsReadOnly = False
                schemaTable.Columns.Add(colvarFk_Professor)

                ' BaseSchema is assigned before registration so the Schema getter and later
                ' constructors see the built table. The provider copy lets queries that name
                ' S_Sumario find it.
                BaseSchema = schemaTable
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderEFA").AddSchema("S_Sumario",schemaTable)
            End If
        End Sub

		
		''' <summary>
		''' Returns a SubSonic Query over S_Sumario; going through Schema makes sure the schema is
		''' built first.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
        #End Region

        #Region "COLUMN Accessors"

        ''' <summary>
        ''' Each accessor reads and writes through the base class using the column-name string in
        ''' Columns, so a property works only while that string names a column added in
        ''' GetTableSchema.
        ''' </summary>
        <XmlAttribute("Pk_Sumario")> _
        Public Property Pk_Sumario() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Sumario)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Sumario, value)
            End Set
        End Property

        <XmlAttribute("NumSumario")> _
        Public Property NumSumario() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.NumSumario)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumSumario, value)
            End Set
        End Property

        <XmlAttribute("Fk_Modulo")> _
        Public Property Fk_Modulo() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Modulo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Modulo, value)
            End Set
        End Property

        <XmlAttribute("Data")> _
        Public Property Data() As DateTime
            Get
                ' Data is non-nullable, so it is read as a plain DateTime with no NULL handling.
                Return GetColumnValue(Of DateTime)(Columns.Data)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.Data, value)
            End Set
        End Property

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
        ''' A NULL in the database reads back as 0, so this property alone cannot tell a missing
        ''' value from a stored 0; check TemposHasValue. The setter always writes the integer, so
        ''' assigning through it never stores NULL.
        ''' </summary>
        <XmlAttribute("Tempos")> _
        Public Property Tempos() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Tempos)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Tempos, value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML so that only Tempos is serialized. Setting False writes NULL. Setting
        ''' True on a NULL column writes 0, so NULL becomes 0. True on an existing value such as 4
        ''' leaves the 4 unchanged.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TemposHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Tempos).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Tempos)
                If Not value Then
                    SetColumnValue(Columns.Tempos, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.Tempos, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The property is named SumarioX but is backed by the column "Sumario" through
        ''' Columns.SumarioX; its XML attribute is also SumarioX, so serialized output does not use
        ''' the column name.
        ''' </summary>
        <XmlAttribute("SumarioX")> _
        Public Property SumarioX() As String
            Get
                Return GetColumnValue(Of String)(Columns.SumarioX)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.SumarioX, value)
            End Set
        End Property

        <XmlAttribute("TipoModulo")> _
        Public Property TipoModulo() As String
            Get
                Return GetColumnValue(Of String)(Columns.TipoModulo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TipoModulo, value)
            End Set
        End Property

        <XmlAttribute("NomeProfessor")> _
        Public Property NomeProfessor() As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeProfessor)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NomeProfessor, value)
            End Set
        End Property

        ''' <summary>
        ''' Same NULL-to-0 reading as Tempos: assigning 0 stores 0, not NULL, so the way to clear
        ''' this link is Fk_TurmaHasValue = False.
        ''' </summary>
        <XmlAttribute("Fk_Turma")> _
        Public Property Fk_Turma() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Turma, value)
            End Set
        End Property

        ''' <summary>
        ''' Same rules as TemposHasValue: False stores NULL, and True fills a NULL with 0 while
        ''' leaving any other value as it is.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_TurmaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
                If Not value Then
                    SetColumnValue(Columns.Fk_Turma, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.Fk_Turma, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Disciplina")> _
        Public Property Fk_Disciplina() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Disciplina, value)
            End Set
        End Property

        ''' <summary>
        ''' False stores NULL; True turns only a NULL into 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_DisciplinaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
                If Not value Then
                    SetColumnValue(Columns.Fk_Disciplina, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.Fk_Disciplina, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Professor")> _
        Public Property Fk_Professor() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Professor, value)
            End Set
        End Property

        ''' <summary>
        ''' False stores NULL; True turns only a NULL into 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ProfessorHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor)
                If Not value Then
                    SetColumnValue(Columns.Fk_Professor, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.Fk_Professor, 0)
                End If
            End Set
        End Property

        #End Region

        #Region "ObjectDataSource support"

        ''' <summary>
        ''' Creates and saves a new row from the arguments, the flat parameter shape an
        ''' ObjectDataSource insert call uses. Pk_Sumario is not a parameter because the database
        ''' generates it. The nullable columns arrive as plain Integer, so Tempos and the three FK_
        ''' columns are always written as values and never as NULL; passing 0 stores 0.
        ''' </summary>
        Public Shared Sub Insert(ByVal varNumSumario As Integer, ByVal varFk_Modulo As Integer, ByVal varData As DateTime, ByVal varHoraInicio As String, ByVal varHoraFim As String, ByVal varTempos As Integer, ByVal varSumarioX As String, ByVal varTipoModulo As String, ByVal varNomeProfessor As String, ByVal varFk_Turma As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_Professor As Integer)
            Dim item As Sumario = New Sumario()
            item.NumSumario = varNumSumario
            item.Fk_Modulo = varFk_Modulo
            item.Data = varData
            item.HoraInicio = varHoraInicio
            item.HoraFim = varHoraFim
            item.Tempos = varTempos
            item.SumarioX = varSumarioX
            item.TipoModulo = varTipoModulo
            item.NomeProfessor = varNomeProfessor
            item.Fk_Turma = varFk_Turma
            item.Fk_Disciplina = varFk_Disciplina
            item.Fk_Professor = varFk_Professor
            ' Save is given a user name: the web request's user when an HttpContext exists,
            ' otherwise the name of the thread's current principal.
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Builds a fresh object instead of loading the row, so every column is overwritten with
        ''' the arguments and none keeps its stored value. The same no-NULL rule as Insert applies
        ''' to Tempos and the FK_ columns.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Sumario As Integer, ByVal varNumSumario As Integer, ByVal varFk_Modulo As Integer, ByVal varData As DateTime, ByVal varHoraInicio As String, ByVal varHoraFim As String, ByVal varTempos As Integer, ByVal varSumarioX As String, ByVal varTipoModulo As String, ByVal varNomeProfessor As String, ByVal varFk_Turma As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_Professor As Integer)
            Dim item As Sumario = New Sumario()
            item.Pk_Sumario = varPk_Sumario
            item.NumSumario = varNumSumario
            item.Fk_Modulo = varFk_Modulo
            item.Data = varData
            item.HoraInicio = varHoraInicio
            item.HoraFim = varHoraFim
            item.Tempos = varTempos
            item.SumarioX = varSumarioX
            item.TipoModulo = varTipoModulo
            item.NomeProfessor = varNomeProfessor
            item.Fk_Turma = varFk_Turma
            item.Fk_Disciplina = varFk_Disciplina
            item.Fk_Professor = varFk_Professor
            ' The constructor called MarkNew, so without clearing IsNew, Save would insert a new
            ' row; False makes it update the row matched by Pk_Sumario.
            item.IsNew = False
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        #End Region

        #Region "Typed Columns"

        ''' <summary>
        ''' Each typed column property returns a TableColumn by position, with no name string. Index
        ''' 0 here must stay the first column added in GetTableSchema, and likewise for the other
        ''' indexes.
        ''' </summary>
        Public Shared ReadOnly Property Pk_SumarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property NumSumarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ModuloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property HoraFimColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property TemposColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        ''' <summary>
        ''' Index 7 is the "Sumario" column, surfaced under the name SumarioX to match the instance
        ''' property.
        ''' </summary>
        Public Shared ReadOnly Property SumarioXColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property TipoModuloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property NomeProfessorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        #End Region


        #Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names used by the accessors. Several differ from their field
        ''' names: Pk_Sumario maps to "Pk_sumario", SumarioX to "Sumario", and the Fk_ fields for
        ''' Turma, Disciplina and Professor to upper-case "FK_" names. The shared fields are
        ''' writable strings, so assigning one at run time changes the column every accessor using
        ''' it reaches.
        ''' </summary>
        Public Structure Columns

            Dim x As Integer
            Public Shared Pk_Sumario As String = "Pk_sumario"
            Public Shared NumSumario As String = "NumSumario"
            Public Shared Fk_Modulo As String = "Fk_Modulo"
            Public Shared Data As String = "Data"
            Public Shared HoraInicio As String = "HoraInicio"
            Public Shared HoraFim As String = "HoraFim"
            Public Shared Tempos As String = "Tempos"
            Public Shared SumarioX As String = "Sumario"
            Public Shared TipoModulo As String = "TipoModulo"
            Public Shared NomeProfessor As String = "NomeProfessor"
            Public Shared Fk_Turma As String = "FK_Turma"
            Public Shared Fk_Disciplina As String = "FK_Disciplina"
            Public Shared Fk_Professor As String = "FK_Professor"

        End Structure
        #End Region
	End Class
#End Region

End Namespace
