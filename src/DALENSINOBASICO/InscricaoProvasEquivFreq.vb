' Maps one row of the D_InscricaoProvasEquivFreq table onto a SubSonic ActiveRecord object,
' describing its seventeen columns at runtime and exposing each as a typed property. A shared
' table schema is built once, either on the first constructor call or on the first read of Schema,
' and is registered with the "SubSonicProviderEnsinoBasico" provider. Every constructor builds
' that schema before it applies defaults or loads a row. Nullable value columns are read through
' getters that turn NULL into 0, False or 1 January 1900, and each has a companion HasValue
' property to detect or write the NULL itself. The shared Insert and Update methods fill a fresh
' instance from their arguments and save it under the current web or thread user name, while the
' Columns structure and the column accessors supply the names and schema entries that queries use.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Serializable allows binary serialization of the record. For XmlSerializer, each value
	''' property carries an XmlAttribute, so a row is written as one element with an attribute per
	''' column. The HasValue companions are XmlIgnore'd, which means a NULL column is written as
	''' whatever its getter substitutes.
	''' </summary>
	<System.Serializable()> _
	Public Class InscricaoProvasEquivFreq
		Inherits SubSonic.ActiveRecord(Of InscricaoProvasEquivFreq)
	#Region ".ctors and Default Settings"
	
		''' <summary>
		''' Builds a blank record for inserting. The schema is made ready first, then the column
		''' defaults are applied, and MarkNew flags the object so that a later Save inserts rather
		''' than updates.
		''' </summary>
		Public Sub New()
			SetSQLProps
			InitSetDefaults
			MarkNew
		End Sub
		
		''' <summary>
		''' Alternative blank record. When useDatabaseDefaults is True, ForceDefaults applies the
		''' database defaults. When it is False, no defaults step runs at all here, unlike the
		''' parameterless constructor.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			' The object is marked new in both branches, so Save on it inserts.
			MarkNew()
		End Sub
	
		''' <summary>
		''' Thin wrapper over the base SetDefaults. The parameterless, key and column-value
		''' constructors call it after SetSQLProps, so the column list exists when defaults are
		''' applied.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		
		''' <summary>
		''' Loads the existing row whose PK_InscricaoProvasEquivFreq equals keyID. Defaults are set
		''' before the load, so values read from the row replace them. MarkNew is not called here.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by matching a single column to a value. columnName should be one of the database
		''' names in the Columns structure; for example, Columns.Fk_Aluno holds "FK_Aluno".
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Only entry point into GetTableSchema. It is Shared, so the schema can be built without
		''' an instance, as the Schema property does.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
	
	#End Region
		
	#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema lazily on first access. This lets Schema, CreateQuery and the column
		''' accessors work before any instance has been constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As SubSonic.TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Describes the table column by column. The order of the Add calls fixes each column's
		''' index in Schema.Columns, and the column accessors further down rely on those indexes.
		''' Inserting or reordering a column here therefore shifts every index after it.
		''' </summary>
		Private Shared Sub GetTableSchema()
				' This guard limits the build and the provider registration to once per type.
				' Later calls fall through and reuse BaseSchema.
				If (Not IsSchemaInitialized) Then
					'Schema declaration
					Dim tblSchema as TableSchema.Table = New TableSchema.Table("D_InscricaoProvasEquivFreq", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
					' Starts from an empty collection that the Add calls below fill, from index 0
					' upward.
					tblSchema.Columns = New TableSchema.TableColumnCollection()
					' The owner schema name is stored with the table alongside its name and
					' provider.
					tblSchema.SchemaName = "dbo"
					'columns
					
					Dim colvarPk_InscricaoProvasEquivFreq as TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
					' The key is an auto-increment, non-nullable Int32, so the database assigns it
					' on insert. Its property therefore has no HasValue companion. A MaxLength of
					' 0 is used for every non-string column in this table.
					colvarPk_InscricaoProvasEquivFreq.ColumnName = "PK_InscricaoProvasEquivFreq"
					colvarPk_InscricaoProvasEquivFreq.DataType = DbType.Int32
					colvarPk_InscricaoProvasEquivFreq.MaxLength = 0
					colvarPk_InscricaoProvasEquivFreq.AutoIncrement = True
					colvarPk_InscricaoProvasEquivFreq.IsNullable = false
					colvarPk_InscricaoProvasEquivFreq.IsPrimaryKey = true
					colvarPk_InscricaoProvasEquivFreq.IsForeignKey = false
					colvarPk_InscricaoProvasEquivFreq.IsReadOnly = false
					
						tblSchema.Columns.Add(colvarPk_InscricaoProvasEquivFreq)
					
					Dim colvarFk_Aluno as TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
					' FK_Aluno is a nullable Int32, as are FK_Turma, FK_NivelEnsino and FK_Escola.
					' None of them is flagged as a foreign key, so this schema carries no relation
					' information for them.
					colvarFk_Aluno.ColumnName = "FK_Aluno"
					colvarFk_Aluno.DataType = DbType.Int32
					colvarFk_Aluno.MaxLength = 0
					colvarFk_Aluno.AutoIncrement = False
					colvarFk_Aluno.IsNullable = true
					colvarFk_Aluno.IsPrimaryKey = false
					colvarFk_Aluno.IsForeignKey = false
					colvarFk_Aluno.IsReadOnly = false
					
						tblSchema.Columns.Add(colvarFk_Aluno)
					
					Dim colvarFk_Turma as TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
					colvarFk_Turma.ColumnName = "FK_Turma"
					colvarFk_Turma.DataType = DbType.Int32
					colvarFk_Turma.MaxLength = 0
					colvarFk_Turma.AutoIncrement = False
					colvarFk_Turma.IsNullable = true
					colvarFk_Turma.IsPrimaryKey = false
					colvarFk_Turma.IsForeignKey = false
					colvarFk_Turma.IsReadOnly = false
					
						tblSchema.Columns.Add(colvarFk_Turma)
					
					Dim colvarFk_NivelEnsino as TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
					colvarFk_NivelEnsino.ColumnName = "FK_NivelEnsino"
					colvarFk_NivelEnsino.DataType = DbType.Int32
					colvarFk_NivelEnsino.MaxLength = 0
					colvarFk_NivelEnsino.AutoIncrement = False
					colvarFk_NivelEnsino.IsNullable = true
					colvarFk_NivelEnsino.IsPrimaryKey = false
					colvarFk_NivelEnsino.IsForeignKey = false
					colvarFk_NivelEnsino.IsReadOnly = false
					
						tblSchema.Columns.Add(colvarFk_NivelEnsino)
					
					Dim colvarFk_Escola as TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
					colvarFk_Escola.ColumnName = "FK_Escola"
					colvarFk_Escola.DataType = DbType.Int32
					colvarFk_Escola.MaxLength = 0
					colvarFk_Escola.AutoIncrement = False
					colvarFk_Escola.IsNullable = true
					colvarFk_Escola.IsPrimaryKey = false
					colvarFk_Escola.IsForeignKey = false
					colvarFk_Escola.IsReadOnly = false
					
						tblSchema.Columns.Add(colvarFk_Escola)
					
					Dim colvarAnoLectivo as TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
					' AnoLectivo is another nullable Int32 and lands at index 5.
					colvarAnoLectivo.ColumnName = "AnoLectivo"
					colvarAnoLectivo.DataType = DbType.Int32
					colvarAnoLectivo.MaxLength = 0
					colvarAnoLectivo.AutoIncrement = False
					colvarAnoLectivo.IsNullable = true
					colvarAnoLectivo.IsPrimaryKey = false
					colvarAnoLectivo.IsForeignKey = false
					colvarAnoLectivo.IsReadOnly = false
					
						tblSchema.Columns.Add(colvarAnoLectivo)
					
					Dim colvarNumeroIdentificacao as TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
					colvarNumeroIdentificacao.ColumnName = "NumeroIdentificacao"
					' NumeroIdentificacao and Situacao are AnsiString, which is non-Unicode text,
					' capped at 255. The CreatedBy, ModifiedBy and DeletedBy columns below are
					' capped at 250.
					colvarNumeroIdentificacao.DataType = DbType.AnsiString
					colvarNumeroIdentificacao.MaxLength = 255
					colvarNumeroIdentificacao.AutoIncrement = False
					colvarNumeroIdentificacao.IsNullable = true
					colvarNumeroIdentificacao.IsPrimaryKey = false
					colvarNumeroIdentificacao.IsForeignKey = false
					colvarNumeroIdentificacao.IsReadOnly = false
					
						tblSchema.Columns.Add(colvarNumeroIdentificacao)
					
					Dim colvarSituacao as TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
					colvarSituacao.ColumnName = "Situacao"
					colvarSituacao.DataType = DbType.AnsiString
					colvarSituacao.MaxLength = 255
					colvarSituacao.AutoIncrement = False
					colvarSituacao.IsNullable = true
					colvarSituacao.IsPrimaryKey = false
					colvarSituacao.IsForeignKey = false
					colvarSituacao.IsReadOnly = false
					
						tblSchema.Columns.Add(colvarSituacao)
					
					Dim colvarAlunoExterno as TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
					colvarAlunoExterno.ColumnName = "AlunoExterno"
					' AlunoExterno, Apagada and BasicoFrequenciaPorDisciplinas are nullable
					' Booleans, so each can hold True, False or NULL in the database.
					colvarAlunoExterno.DataType = DbType.Boolean
					colvarAlunoExterno.MaxLength = 0
					colvarAlunoExterno.AutoIncrement = False
					colvarAlunoExterno.IsNullable = true
					colvarAlunoExterno.IsPrimaryKey = false
					colvarAlunoExterno.IsForeignKey = false
					colvarAlunoExterno.IsReadOnly = false
					
						tblSchema.Columns.Add(colvarAlunoExterno)
					
					Dim colvarApagada as TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
					colvarApagada.ColumnName = "Apagada"
					colvarApagada.DataType = DbType.Boolean
					colvarApagada.MaxLength = 0
					colvarApagada.AutoIncrement = False
					colvarApagada.IsNullable = true
					colvarApagada.IsPrimaryKey = false
					colvarApagada.IsForeignKey = false
					colvarApagada.IsReadOnly = false
					
						tblSchema.Columns.Add(colvarApagada)
					
					Dim colvarCreatedOn as TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
					' CreatedOn, ModifiedOn and DeletedOn are nullable DateTime columns; their
					' getters report NULL as 1 January 1900.
					colvarCreatedOn.ColumnName = "CreatedOn"
					colvarCreatedOn.DataType = DbType.DateTime
					colvarCreatedOn.MaxLength = 0
					colvarCreatedOn.AutoIncrement = False
					colvarCreatedOn.IsNullable = true
					colvarCreatedOn.IsPrimaryKey = false
					colvarCreatedOn.IsForeignKey = false
					colvarCreatedOn.IsReadOnly = false
					
						tblSchema.Columns.Add(colvarCreatedOn)
					
					Dim colvarCreatedBy as TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
					colvarCreatedBy.ColumnName = "CreatedBy"
					colvarCreatedBy.DataType = DbType.AnsiString
					colvarCreatedBy.MaxLength = 250
					colvarCreatedBy.AutoIncrement = False
					colvarCreatedBy.IsNullable = true
					colvarCreatedBy.IsPrimaryKey = false
					colvarCreatedBy.IsForeignKey = false
					colvarCreatedBy.IsReadOnly = false
					
						tblSchema.Columns.Add(colvarCreatedBy)
					
					Dim colvarModifiedOn as TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
					colvarModifiedOn.ColumnName = "ModifiedOn"
					colvarModifiedOn.DataType = DbType.DateTime
					colvarModifiedOn.MaxLength = 0
					colvarModifiedOn.AutoIncrement = False
					colvarModifiedOn.IsNullable = true
					colvarModifiedOn.IsPrimaryKey = false
					colvarModifiedOn.IsForeignKey = false
					colvarModifiedOn.IsReadOnly = false
					
						tblSchema.Columns.Add(colvarModifiedOn)
					
					Dim colvarModifiedBy as TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
					colvarModifiedBy.ColumnName = "ModifiedBy"
					colvarModifiedBy.DataType = DbType.AnsiString
					colvarModifiedBy.MaxLength = 250
					colvarModifiedBy.AutoIncrement = False
					colvarModifiedBy.IsNullable = true
					colvarModifiedBy.IsPrimaryKey = false
					colvarModifiedBy.IsForeignKey = false
					colvarModifiedBy.IsReadOnly = false
					
						tblSchema.Columns.Add(colvarModifiedBy)
					
					Dim colvarDeletedOn as TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
					colvarDeletedOn.ColumnName = "DeletedOn"
					colvarDeletedOn.DataType = DbType.DateTime
					colvarDeletedOn.MaxLength = 0
					colvarDeletedOn.AutoIncrement = False
					colvarDeletedOn.IsNullable = true
					colvarDeletedOn.IsPrimaryKey = false
					colvarDeletedOn.IsForeignKey = false
					colvarDeletedOn.IsReadOnly = false
					
						tblSchema.Columns.Add(colvarDeletedOn)
					
					Dim colvarDeletedBy as TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
					colvarDeletedBy.ColumnName = "DeletedBy"
					colvarDeletedBy.DataType = DbType.AnsiString
					colvarDeletedBy.MaxLength = 250
					colvarDeletedBy.AutoIncrement = False
					colvarDeletedBy.IsNullable = true
					colvarDeletedBy.IsPrimaryKey = false
					colvarDeletedBy.IsForeignKey = false
					colvarDeletedBy.IsReadOnly = false
					
						tblSchema.Columns.Add(colvarDeletedBy)
					
					Dim colvarBasicoFrequenciaPorDisciplinas as TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
					' This column is added last, so it sits at index 16 of the column list.
					colvarBasicoFrequenciaPorDisciplinas.ColumnName = "BasicoFrequenciaPorDisciplinas"
					colvarBasicoFrequenciaPorDisciplinas.DataType = DbType.Boolean
					colvarBasicoFrequenciaPorDisciplinas.MaxLength = 0
					colvarBasicoFrequenciaPorDisciplinas.AutoIncrement = False
					colvarBasicoFrequenciaPorDisciplinas.IsNullable = true
					colvarBasicoFrequenciaPorDisciplinas.IsPrimaryKey = false
					colvarBasicoFrequenciaPorDisciplinas.IsForeignKey = false
					colvarBasicoFrequenciaPorDisciplinas.IsReadOnly = false
					
						tblSchema.Columns.Add(colvarBasicoFrequenciaPorDisciplinas)
					
					' From here on, the Schema property returns this finished table instead of
					' rebuilding it.
					BaseSchema = tblSchema
					'add this schema to the provider
					'so we can query it later
					DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_InscricaoProvasEquivFreq",tblSchema)
				End If
			End Sub
			
		''' <summary>
		''' Returns a legacy SubSonic.Query over this table. Reading Schema builds it first if
		''' needed, so no instance is required.
		''' </summary>
		Public Shared Function CreateQuery() As SubSonic.Query
			Return New SubSonic.Query(Schema)
		End Function
	#End Region
		
	#Region "Props"
	
		''' <summary>
		''' The key is read as a plain Integer with no NULL handling, since the column is not
		''' nullable. On an unsaved new object, the database has not assigned it yet.
		''' </summary>
		<XmlAttribute("Pk_InscricaoProvasEquivFreq")> _
		Public Property Pk_InscricaoProvasEquivFreq() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_InscricaoProvasEquivFreq)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_InscricaoProvasEquivFreq, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_Aluno")>
		Public Property Fk_Aluno As Integer
			Get
				' Reads the column as Nullable(Of Integer) so that NULL can be detected. The
				' getter then returns 0 for NULL, which cannot be told apart from a stored 0
				' except through Fk_AlunoHasValue.
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)

				If Not temp.HasValue Then Return 0 Else Return temp.Value
			End Get
			Set(value As Integer)
				' Stores the value exactly as given, so assigning 0 writes 0, not NULL. Set
				' Fk_AlunoHasValue to False to store NULL.
				SetColumnValue(Columns.Fk_Aluno, value)
			End Set
		End Property

        ''' <summary>
        ''' Reports whether the column is non-NULL. Setting False writes NULL. Setting True writes 0
        ''' only when the column is currently NULL and otherwise leaves the value alone. Example:
        ''' with FK_Aluno at 7, setting True keeps 7, while setting False and then True leaves 0.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_AlunoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno) Is Nothing Then Return false Else Return True
            End Get
            Set(value As Boolean)
                Dim fk_alunoNullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)

                If Not value Then
                    SetColumnValue(Columns.Fk_Aluno, Nothing)
                ElseIf value And Not fk_alunoNullable.HasValue Then
                    SetColumnValue(Columns.Fk_Aluno, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as Fk_Aluno: NULL reads as 0, and Fk_TurmaHasValue is the only way to see
        ''' or write the NULL.
        ''' </summary>
        <XmlAttribute("Fk_Turma")>
		Public Property Fk_Turma As Integer
			Get
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)

				If Not temp.HasValue Then Return 0 Else Return temp.Value
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_Turma, value)
			End Set
		End Property

        ''' <summary>
        ''' Setting False stores NULL, and setting True on a NULL column stores 0. Setting True on a
        ''' column that already holds a value changes nothing.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_TurmaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma) Is Nothing Then Return false Else Return True
            End Get
            Set(value As Boolean)
                Dim fk_turmaNullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)

                If Not value Then
                    SetColumnValue(Columns.Fk_Turma, Nothing)
                ElseIf value And Not fk_turmaNullable.HasValue Then
                    SetColumnValue(Columns.Fk_Turma, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A NULL level reads as 0, so check Fk_NivelEnsinoHasValue before treating a returned 0 as
        ''' a stored value.
        ''' </summary>
        <XmlAttribute("Fk_NivelEnsino")>
		Public Property Fk_NivelEnsino As Integer
			Get
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino)

				If Not temp.HasValue Then Return 0 Else Return temp.Value
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_NivelEnsino, value)
			End Set
		End Property

        ''' <summary>
        ''' Follows the same set rules as Fk_AlunoHasValue, applied to FK_NivelEnsino.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_NivelEnsinoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino) Is Nothing Then Return false Else Return True
            End Get
            Set(value As Boolean)
                Dim fk_nivelEnsinoNullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino)

                If Not value Then
                    SetColumnValue(Columns.Fk_NivelEnsino, Nothing)
                ElseIf value And Not fk_nivelEnsinoNullable.HasValue Then
                    SetColumnValue(Columns.Fk_NivelEnsino, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A NULL school reads as 0, and assigning 0 stores 0 rather than NULL.
        ''' </summary>
        <XmlAttribute("Fk_Escola")>
		Public Property Fk_Escola As Integer
			Get
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)

				If Not temp.HasValue Then Return 0 Else Return temp.Value
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_Escola, value)
			End Set
		End Property

        ''' <summary>
        ''' Setting False clears FK_Escola to NULL. Setting True only fills a NULL with 0.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing Then Return false Else Return True
            End Get
            Set(value As Boolean)
                Dim fk_escolaNullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)

                If Not value Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf value And Not fk_escolaNullable.HasValue Then
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A returned 0 means either a stored 0 or NULL; AnoLectivoHasValue tells the two apart.
        ''' </summary>
        <XmlAttribute("AnoLectivo")>
		Public Property AnoLectivo As Integer
			Get
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)

				If Not temp.HasValue Then Return 0 Else Return temp.Value
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.AnoLectivo, value)
			End Set
		End Property

        ''' <summary>
        ''' Setting True on a NULL year stores 0, not any real year, so callers setting a real year
        ''' should assign AnoLectivo instead.
        ''' </summary>
        <XmlIgnore()>
        Public Property AnoLectivoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo) Is Nothing Then Return false Else Return True
            End Get
            Set(value As Boolean)
                Dim anoLectivoNullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)

                If Not value Then
                    SetColumnValue(Columns.AnoLectivo, Nothing)
                ElseIf value And Not anoLectivoNullable.HasValue Then
                    SetColumnValue(Columns.AnoLectivo, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Strings can hold Nothing directly, so this column has no HasValue companion and its
        ''' value is passed through without substitution.
        ''' </summary>
        <XmlAttribute("NumeroIdentificacao")>
		Public Property NumeroIdentificacao As String
			Get
				Return GetColumnValue(Of String)(Columns.NumeroIdentificacao)
			End Get
			Set(value As String)
				SetColumnValue(Columns.NumeroIdentificacao, value)
			End Set
		End Property

		''' <summary>
		''' Passed through as stored, like NumeroIdentificacao. The schema caps it at 255
		''' characters.
		''' </summary>
		<XmlAttribute("Situacao")>
		Public Property Situacao As String
			Get
				Return GetColumnValue(Of String)(Columns.Situacao)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Situacao, value)
			End Set
		End Property

        <XmlAttribute("AlunoExterno")>
		Public Property AlunoExterno As Boolean
			Get
				' A NULL flag reads as False, the same as a stored False; AlunoExternoHasValue
				' distinguishes the two.
				Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AlunoExterno)

				If Not temp.HasValue Then Return False Else Return temp.Value
            End Get
            Set(value As Boolean)
				SetColumnValue(Columns.AlunoExterno, value)
			End Set
		End Property

        ''' <summary>
        ''' Setting True on a NULL flag stores False rather than True. It only makes the column
        ''' non-NULL and does not switch the flag on.
        ''' </summary>
        <XmlIgnore()>
        Public Property AlunoExternoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.AlunoExterno) Is Nothing Then Return false Else Return True
            End Get
            Set(value As Boolean)
                Dim alunoExternoNullable As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AlunoExterno)

                If Not value Then
                    SetColumnValue(Columns.AlunoExterno, Nothing)
                ElseIf value And Not alunoExternoNullable.HasValue Then
                    SetColumnValue(Columns.AlunoExterno, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A NULL Apagada reads as False, so a row with no value here looks the same as one
        ''' explicitly set to False.
        ''' </summary>
        <XmlAttribute("Apagada")>
		Public Property Apagada As Boolean
			Get
				Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Apagada)

				If Not temp.HasValue Then Return False Else Return temp.Value
            End Get
            Set(value As Boolean)
				SetColumnValue(Columns.Apagada, value)
			End Set
		End Property

        ''' <summary>
        ''' Setting False stores NULL. Setting True fills a NULL with False and keeps an existing
        ''' True or False.
        ''' </summary>
        <XmlIgnore()>
        Public Property ApagadaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.Apagada) Is Nothing Then Return false Else Return True
            End Get
            Set(value As Boolean)
                Dim apagadaNullable As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Apagada)

                If Not value Then
                    SetColumnValue(Columns.Apagada, Nothing)
                ElseIf value And Not apagadaNullable.HasValue Then
                    SetColumnValue(Columns.Apagada, False)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")>
		Public Property CreatedOn As DateTime
			Get
				' A NULL date reads as 1 January 1900. This sentinel makes a stored 1900-01-01 and
				' NULL indistinguishable without CreatedOnHasValue.
				Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

                If Not temp.HasValue Then Return New DateTime(1900,1,1) Else Return temp.Value
            End Get
            Set(value As DateTime)
				' Any date is stored as given, including the 1900 sentinel itself.
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property

        ''' <summary>
        ''' Setting True on a NULL column stores the 1900-01-01 sentinel. The getter's result does
        ''' not change; only the database value goes from NULL to that date.
        ''' </summary>
        <XmlIgnore()>
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then Return false Else Return True
            End Get
            Set(value As Boolean)
                Dim createdOnNullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not createdOnNullable.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Passed through as stored; the schema caps it at 250 characters.
        ''' </summary>
        <XmlAttribute("CreatedBy")>
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

        ''' <summary>
        ''' A NULL ModifiedOn reads as 1 January 1900, the same sentinel used by CreatedOn and
        ''' DeletedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")>
		Public Property ModifiedOn As DateTime
			Get
				Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

                If Not temp.HasValue Then Return New DateTime(1900,1,1) Else Return temp.Value
            End Get
            Set(value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property

        ''' <summary>
        ''' Setting False stores NULL. Setting True fills only a NULL with the 1900 sentinel.
        ''' </summary>
        <XmlIgnore()>
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then Return false Else Return True
            End Get
            Set(value As Boolean)
                Dim modifiedOnNullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not modifiedOnNullable.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Passed through as stored, with no NULL substitution.
        ''' </summary>
        <XmlAttribute("ModifiedBy")>
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property

        ''' <summary>
        ''' A NULL DeletedOn also reads as 1 January 1900, so use DeletedOnHasValue to tell whether
        ''' a date was ever written.
        ''' </summary>
        <XmlAttribute("DeletedOn")>
		Public Property DeletedOn As DateTime
			Get
				Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)

                If Not temp.HasValue Then Return New DateTime(1900,1,1) Else Return temp.Value
            End Get
            Set(value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property

        ''' <summary>
        ''' Follows the same set rules as CreatedOnHasValue, applied to DeletedOn.
        ''' </summary>
        <XmlIgnore()>
        Public Property DeletedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then Return false Else Return True
            End Get
            Set(value As Boolean)
                Dim deletedOnNullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)

                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not deletedOnNullable.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900,1,1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Passed through as stored; the schema caps it at 250 characters.
        ''' </summary>
        <XmlAttribute("DeletedBy")>
		Public Property DeletedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property

        ''' <summary>
        ''' A NULL flag reads as False, like the other Boolean columns.
        ''' </summary>
        <XmlAttribute("BasicoFrequenciaPorDisciplinas")>
		Public Property BasicoFrequenciaPorDisciplinas As Boolean
			Get
				Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.BasicoFrequenciaPorDisciplinas)

				If Not temp.HasValue Then Return False Else Return temp.Value
            End Get
            Set(value As Boolean)
				SetColumnValue(Columns.BasicoFrequenciaPorDisciplinas, value)
			End Set
		End Property

        ''' <summary>
        ''' Setting True on a NULL column stores False. Setting False clears the column to NULL.
        ''' </summary>
        <XmlIgnore()>
        Public Property BasicoFrequenciaPorDisciplinasHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.BasicoFrequenciaPorDisciplinas) Is Nothing Then Return false Else Return True
            End Get
            Set(value As Boolean)
                Dim basicoFrequenciaPorDisciplinasNullable As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.BasicoFrequenciaPorDisciplinas)

                If Not value Then
                    SetColumnValue(Columns.BasicoFrequenciaPorDisciplinas, Nothing)
                ElseIf value And Not basicoFrequenciaPorDisciplinasNullable.HasValue Then
                    SetColumnValue(Columns.BasicoFrequenciaPorDisciplinas, False)
                End If
            End Set
        End Property

	#End Region

    #Region "Inserts / Updates"

        ''' <summary>
        ''' Inserts one row from arguments. The parameterless constructor supplies defaults and
        ''' marks the object new, then every column except the key is overwritten. Because the
        ''' parameters are value types, no integer, Boolean or date column can be inserted as NULL;
        ''' passing 0, False or a date stores that value. The key is left for the database to
        ''' assign.
        ''' </summary>
        Public Shared Sub Insert(varFk_Aluno As Integer,varFk_Turma As Integer,varFk_NivelEnsino As Integer,varFk_Escola As Integer,varAnoLectivo As Integer,varNumeroIdentificacao As String,varSituacao As String,varAlunoExterno As Boolean,varApagada As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varBasicoFrequenciaPorDisciplinas As Boolean)

            Dim t As New InscricaoProvasEquivFreq()

            t.Fk_Aluno = varFk_Aluno
            t.Fk_Turma = varFk_Turma
            t.Fk_NivelEnsino = varFk_NivelEnsino
            t.Fk_Escola = varFk_Escola
            t.AnoLectivo = varAnoLectivo
            t.NumeroIdentificacao = varNumeroIdentificacao
            t.Situacao = varSituacao
            t.AlunoExterno = varAlunoExterno
            t.Apagada = varApagada
            t.CreatedOn = varCreatedOn
            t.CreatedBy = varCreatedBy
            t.ModifiedOn = varModifiedOn
            t.ModifiedBy = varModifiedBy
            t.DeletedOn = varDeletedOn
            t.DeletedBy = varDeletedBy
            t.BasicoFrequenciaPorDisciplinas = varBasicoFrequenciaPorDisciplinas

            ' The name passed to Save comes from the web request's user when a request is present,
            ' and otherwise from the principal of the current thread.
            If System.Web.HttpContext.Current IsNot Nothing Then
                t.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                t.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites every column of the row with the given key without reading it first. For
        ''' example, to keep the stored CreatedOn and CreatedBy, the caller must pass those values
        ''' back in.
        ''' </summary>
        Public Shared Sub Update(varPk_InscricaoProvasEquivFreq As Integer,varFk_Aluno As Integer,varFk_Turma As Integer,varFk_NivelEnsino As Integer,varFk_Escola As Integer,varAnoLectivo As Integer,varNumeroIdentificacao As String,varSituacao As String,varAlunoExterno As Boolean,varApagada As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varBasicoFrequenciaPorDisciplinas As Boolean)

            Dim t As New InscricaoProvasEquivFreq()

            t.Pk_InscricaoProvasEquivFreq = varPk_InscricaoProvasEquivFreq
            t.Fk_Aluno = varFk_Aluno
            t.Fk_Turma = varFk_Turma
            t.Fk_NivelEnsino = varFk_NivelEnsino
            t.Fk_Escola = varFk_Escola
            t.AnoLectivo = varAnoLectivo
            t.NumeroIdentificacao = varNumeroIdentificacao
            t.Situacao = varSituacao
            t.AlunoExterno = varAlunoExterno
            t.Apagada = varApagada
            t.CreatedOn = varCreatedOn
            t.CreatedBy = varCreatedBy
            t.ModifiedOn = varModifiedOn
            t.ModifiedBy = varModifiedBy
            t.DeletedOn = varDeletedOn
            t.DeletedBy = varDeletedBy
            t.BasicoFrequenciaPorDisciplinas = varBasicoFrequenciaPorDisciplinas
            ' Clearing IsNew after the setters makes Save update the existing row identified by
            ' varPk_InscricaoProvasEquivFreq. Without it, the object from New() would still be
            ' marked new and Save would insert.
            t.IsNew = False

            ' Uses the same user-name choice as Insert: the web request's user first, then the
            ' thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                t.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                t.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

    #End Region
		
	#Region "Columns Struct"
		''' <summary>
		''' Each accessor returns the schema column at a fixed index. The indexes follow the Add
		''' order in GetTableSchema, from 0 for the key to 16 for BasicoFrequenciaPorDisciplinas.
		''' </summary>
		Public Shared ReadOnly Property Pk_InscricaoProvasEquivFreqColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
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
				' FK_Escola was the fifth column added, so its index is 4.
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumeroIdentificacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property SituacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property AlunoExternoColumn() As TableSchema.TableColumn
			Get
				' AlunoExterno was the ninth column added, so its index is 8.
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property ApagadaColumn() As TableSchema.TableColumn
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
				' ModifiedOn was the thirteenth column added, so its index is 12.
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
		
		Public Shared ReadOnly Property BasicoFrequenciaPorDisciplinasColumn() As TableSchema.TableColumn
			Get
				' The last index, 16, relies on BasicoFrequenciaPorDisciplinas remaining the final
				' Add in GetTableSchema.
				Return Schema.Columns(16)
			End Get
		End Property
		
	#End Region	
		
	#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names as strings, matching the ColumnName values set in
		''' GetTableSchema. The properties pass these names to GetColumnValue and SetColumnValue,
		''' and LoadByParam expects them as its column argument.
		''' </summary>
		Public Structure Columns
            ''' <summary>
            ''' Visual Basic requires a Structure to declare at least one instance member. This
            ''' field meets that rule, while every name below is Shared.
            ''' </summary>
            Dim x as Integer
			''' <summary>
			''' The key and foreign-key strings use the database casing "PK_" and "FK_", which
			''' differs from the member names and the XmlAttribute names.
			''' </summary>
			Public Shared Pk_InscricaoProvasEquivFreq As String = "PK_InscricaoProvasEquivFreq"
			Public Shared Fk_Aluno As String = "FK_Aluno"
			Public Shared Fk_Turma As String = "FK_Turma"
			Public Shared Fk_NivelEnsino As String = "FK_NivelEnsino"
			Public Shared Fk_Escola As String = "FK_Escola"
			Public Shared AnoLectivo As String = "AnoLectivo"
			Public Shared NumeroIdentificacao As String = "NumeroIdentificacao"
			Public Shared Situacao As String = "Situacao"
			Public Shared AlunoExterno As String = "AlunoExterno"
			Public Shared Apagada As String = "Apagada"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"
			Public Shared BasicoFrequenciaPorDisciplinas As String = "BasicoFrequenciaPorDisciplinas"
		End Structure
		
	#End Region
		
	End Class
End Namespace
