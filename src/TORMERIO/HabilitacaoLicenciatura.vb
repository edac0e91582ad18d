' Maps one database table to an in-memory record type built on SubSonic's ActiveRecord, and adds a
' list type whose Filter method removes loaded items in memory. The record's shared schema is
' built once, on the first constructor call or the first read of Schema, and is registered with
' the named data provider. After that, the query factory and the typed column accessors read it by
' position. Instance properties read and write row values through GetColumnValue and
' SetColumnValue, keyed by the Columns name strings. Paired HasValue flags expose database nulls,
' which the plain getters turn into defaults. Shared Insert and Update build a fresh record from
' their arguments and save it under the current web or thread user name.
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web

Namespace LorroTix.TORMERIO
	''' <summary>
	''' Strongly-typed collection for the HabilitacaoLicenciaturaDisciplina class.
	''' </summary>
	<Serializable()> _
	Public Class HabilitacaoLicenciaturaDisciplinaCollection
		Inherits ActiveList(Of HabilitacaoLicenciaturaDisciplina, HabilitacaoLicenciaturaDisciplinaCollection)
		Public Sub New()
		End Sub

		''' <summary>
		''' Removes loaded items in place when they fail an Equals condition in the list's where
		''' collection, then returns this same list instance so calls can be chained. Properties are
		''' looked up by the condition's column name among public instance properties, ignoring
		''' case. A condition with any other comparison kind never causes a removal. For example,
		''' with one Equals condition whose value is 3 and items holding 3, 5 and 3 in that
		''' property, only the item holding 5 is removed.
		''' </summary>
		Public Function Filter() As HabilitacaoLicenciaturaDisciplinaCollection
		' Walks from the last index down to zero so that removing the current item does not shift
		' the positions of items not yet visited.
		For i As Integer = Me.Count - 1 To 0 Step -1
		  Dim item As HabilitacaoLicenciaturaDisciplina = Me(i)
		  ' Each item is checked against the conditions in order, and the first condition it fails
		  ' removes it.
		  For Each colvalue As Where In Me.wheres
			Dim remove As Boolean = False
			' The reflection lookup is repeated for each item and each condition, using the item's
			' runtime type.
			Dim val As System.Reflection.PropertyInfo = item.GetType().GetProperty(colvalue.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
			If val.CanRead Then
			  ' Reads the current property value with no index arguments.
			  Dim testVal As Object = val.GetValue(item, Nothing)
			  Select Case colvalue.Comparison
				Case Comparison.Equals
				  ' Object.Equals treats two Nothing values as equal and otherwise uses the boxed
				  ' value's own Equals. A boxed Integer therefore matches only a parameter that is
				  ' also a boxed Integer of the same value, not a Long or a String holding the
				  ' same digits.
				  If Not Object.Equals(testVal, colvalue.ParameterValue) Then
					remove = True
				  End If
			  End Select
			End If
			If remove Then
			  ' Removes by item reference rather than by index i; because the walk goes backward,
			  ' the remaining lower indexes stay valid.
			  Me.Remove(item)
			  ' Stops checking further conditions once the item is gone, so the same item is never
			  ' removed twice.
			  Exit For
			End If
		  Next
		Next
		Return Me
		End Function


	End Class

	''' <summary>
	''' This is an ActiveRecord class which wraps the D_HabilitacaoLicenciatura table.
	''' </summary>
	<Serializable()> _
	Public Class HabilitacaoLicenciatura
		Inherits ActiveRecord(Of HabilitacaoLicenciatura)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Default constructor for a brand-new row. It builds the shared schema before anything
		''' else so the column definitions exist when defaults are applied, then flags the record as
		''' new so that saving inserts it.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is True, ForceDefaults fills the column values. When it is
		''' False, no defaults are applied at all, unlike the parameterless constructor. Either way
		''' the record is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If (useDatabaseDefaults) Then
				ForceDefaults()
            End If
            MarkNew()
		End Sub
		
		''' <summary>
		''' Single place through which the constructors that want defaults apply them.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by primary key value after defaults are set. Unlike the two
		''' constructors above, it does not call MarkNew itself.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
			
		''' <summary>
		''' Loads by matching one named column against a value; columnName is expected to be one of
		''' the strings in the Columns structure.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub
		
		''' <summary>
		''' Shared, and repeatable without harm. GetTableSchema does its work only while
		''' IsSchemaInitialized is False, so every later constructor call reuses the schema built
		''' the first time.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

		#End Region
		
		#Region "Schema and Query Accessor"
		
	''' <summary>
	''' Builds the schema lazily on first access, so shared helpers such as CreateQuery and the
	''' typed column properties work before any instance exists.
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
	''' Adds the columns in a fixed order. The typed column properties further down read
	''' Schema.Columns by index 0 through 12, so adding, removing or reordering a Columns.Add call
	''' shifts what each of them returns.
	''' </summary>
	Private Shared Sub GetTableSchema()           
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As New TableSchema.Table("D_HabilitacaoLicenciatura", TableType.Table,DataService.GetInstance("SubSonicProviderIdentificacao"))
			schema.Columns = New TableSchema.TableColumnCollection()
			schema.SchemaName = "dbo"
			'columns
			
			Dim colvarHabilitacaoPessoal As New TableSchema.TableColumn(schema)
			' Primary key: an auto-incremented, non-null Int32. This is why Insert never sets it
			' and only Update supplies it.
			colvarHabilitacaoPessoal.ColumnName = "PK_HabilitacaoLicenciatura"
			colvarHabilitacaoPessoal.DataType = DbType.Int32
			colvarHabilitacaoPessoal.MaxLength = 0
			colvarHabilitacaoPessoal.AutoIncrement = True
			colvarHabilitacaoPessoal.IsNullable = False
			colvarHabilitacaoPessoal.IsPrimaryKey = True
			colvarHabilitacaoPessoal.IsForeignKey = False
			colvarHabilitacaoPessoal.IsReadOnly = False

            schema.Columns.Add(colvarHabilitacaoPessoal)
			
            Dim colvarFk_Aluno As New TableSchema.TableColumn(schema)
            ' FK_Aluno and FK_Curso are nullable Int32 columns with IsForeignKey False, so this
            ' schema declares no relation to another table.
            colvarFk_Aluno.ColumnName = "FK_Aluno"
            colvarFk_Aluno.DataType = DbType.Int32
            colvarFk_Aluno.MaxLength = 0
            colvarFk_Aluno.AutoIncrement = False
            colvarFk_Aluno.IsNullable = True
            colvarFk_Aluno.IsPrimaryKey = False
            colvarFk_Aluno.IsForeignKey = False
            colvarFk_Aluno.IsReadOnly = False

            schema.Columns.Add(colvarFk_Aluno)

            Dim colvarFk_Curso As New TableSchema.TableColumn(schema)
            colvarFk_Curso.ColumnName = "FK_Curso"
            colvarFk_Curso.DataType = DbType.Int32
            colvarFk_Curso.MaxLength = 0
            colvarFk_Curso.AutoIncrement = False
            colvarFk_Curso.IsNullable = True
            colvarFk_Curso.IsPrimaryKey = False
            colvarFk_Curso.IsForeignKey = False
            colvarFk_Curso.IsReadOnly = False

            schema.Columns.Add(colvarFk_Curso)

            Dim colvarCurso As New TableSchema.TableColumn(schema)
            colvarCurso.ColumnName = "Curso"
            ' Curso is an AnsiString column limited to 255 characters and may be null.
            colvarCurso.DataType = DbType.AnsiString
            colvarCurso.MaxLength = 255
            colvarCurso.AutoIncrement = False
            colvarCurso.IsNullable = True
            colvarCurso.IsPrimaryKey = False
            colvarCurso.IsForeignKey = False
            colvarCurso.IsReadOnly = False

            schema.Columns.Add(colvarCurso)

            Dim colvarAnoLectivoConclusaoInicio As New TableSchema.TableColumn(schema)
            ' Both school-year columns are nullable Int32; the matching properties report a null
            ' as 0 unless the HasValue flag is checked.
            colvarAnoLectivoConclusaoInicio.ColumnName = "AnoLectivoConclusaoInicio"
            colvarAnoLectivoConclusaoInicio.DataType = DbType.Int32
            colvarAnoLectivoConclusaoInicio.MaxLength = 0
            colvarAnoLectivoConclusaoInicio.AutoIncrement = False
            colvarAnoLectivoConclusaoInicio.IsNullable = True
            colvarAnoLectivoConclusaoInicio.IsPrimaryKey = False
            colvarAnoLectivoConclusaoInicio.IsForeignKey = False
            colvarAnoLectivoConclusaoInicio.IsReadOnly = False

            schema.Columns.Add(colvarAnoLectivoConclusaoInicio)

            Dim colvarAnoLectivoConclusaoTermo As New TableSchema.TableColumn(schema)
			colvarAnoLectivoConclusaoTermo.ColumnName = "AnoLectivoConclusaoTermo"
			colvarAnoLectivoConclusaoTermo.DataType = DbType.Int32
			colvarAnoLectivoConclusaoTermo.MaxLength = 0
			colvarAnoLectivoConclusaoTermo.AutoIncrement = False
			colvarAnoLectivoConclusaoTermo.IsNullable = True
			colvarAnoLectivoConclusaoTermo.IsPrimaryKey = False
			colvarAnoLectivoConclusaoTermo.IsForeignKey = False
			colvarAnoLectivoConclusaoTermo.IsReadOnly = False

            schema.Columns.Add(colvarAnoLectivoConclusaoTermo)

            Dim colvarRegistoManual As New TableSchema.TableColumn(schema)
            ' A nullable Boolean, so RegistoManual has three database states: true, false and
            ' null.
            colvarRegistoManual.ColumnName = "RegistoManual"
            colvarRegistoManual.DataType = DbType.Boolean
            colvarRegistoManual.MaxLength = 0
            colvarRegistoManual.AutoIncrement = False
            colvarRegistoManual.IsNullable = True
            colvarRegistoManual.IsPrimaryKey = False
            colvarRegistoManual.IsForeignKey = False
            colvarRegistoManual.IsReadOnly = False

            schema.Columns.Add(colvarRegistoManual)

			Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
			' The six audit columns from here on are all nullable: three DateTime columns and
			' three AnsiString columns limited to 250 characters.
			colvarCreatedOn.ColumnName = "CreatedOn"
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
			colvarCreatedBy.MaxLength = 250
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
			colvarModifiedBy.MaxLength = 250
			colvarModifiedBy.AutoIncrement = False
			colvarModifiedBy.IsNullable = True
			colvarModifiedBy.IsPrimaryKey = False
			colvarModifiedBy.IsForeignKey = False
			colvarModifiedBy.IsReadOnly = False
			
			schema.Columns.Add(colvarModifiedBy)
			
			Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
			colvarDeletedOn.ColumnName = "DeletedOn"
			colvarDeletedOn.DataType = DbType.DateTime
			colvarDeletedOn.MaxLength = 0
			colvarDeletedOn.AutoIncrement = False
			colvarDeletedOn.IsNullable = True
			colvarDeletedOn.IsPrimaryKey = False
			colvarDeletedOn.IsForeignKey = False
			colvarDeletedOn.IsReadOnly = False
			
			schema.Columns.Add(colvarDeletedOn)
			
			Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
			colvarDeletedBy.ColumnName = "DeletedBy"
			colvarDeletedBy.DataType = DbType.AnsiString
			colvarDeletedBy.MaxLength = 250
			colvarDeletedBy.AutoIncrement = False
			colvarDeletedBy.IsNullable = True
			colvarDeletedBy.IsPrimaryKey = False
			colvarDeletedBy.IsForeignKey = False
			colvarDeletedBy.IsReadOnly = False
			
			schema.Columns.Add(colvarDeletedBy)
			
				' Stores the finished schema in the shared BaseSchema, which the Schema property
				' returns from now on. It then registers the schema with the provider under the
				' table name, so queries built elsewhere can resolve the table.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_HabilitacaoLicenciatura",schema)
			End If
		End Sub
		
		''' <summary>
		''' Returns a new SubSonic Query over this table; reading Schema guarantees the schema has
		''' been built first.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
        End Function

#End Region

#Region "Props"
		  
        ''' <summary>
        ''' Primary key property, read directly as Integer with no null handling and no HasValue
        ''' companion.
        ''' </summary>
        <XmlAttribute("Pk_HabilitacaoLicenciatura")> _
    Public Property Pk_HabilitacaoLicenciatura() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_HabilitacaoLicenciatura)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_HabilitacaoLicenciatura, value)
        End Set
    End Property

        ''' <summary>
        ''' The getter turns a database null into 0, so 0 can mean either a stored 0 or no value;
        ''' Fk_AlunoHasValue tells them apart. The setter always stores a non-null Integer.
        ''' </summary>
        <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno() As Integer
        Get
            Dim d As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            Return If(d Is Nothing, 0, CType(d, Nullable(Of Integer)).Value)

        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property

    ''' <summary>
    ''' The getter is True only when the stored value is non-null. Setting False stores null.
    ''' Setting True stores 0 only if the column is currently null and otherwise leaves the value
    ''' alone. For example, a stored 7 stays 7 after setting True, while a null becomes 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_AlunoHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno) Is Nothing) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim hasvalue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            If (value = False) Then
                SetColumnValue(Columns.Fk_Aluno, Nothing)
            ElseIf (value = True And hasvalue Is Nothing) Then
                SetColumnValue(Columns.Fk_Aluno, 0)
            End If
        End Set
    End Property

        ''' <summary>
        ''' Same null-to-0 mapping as Fk_Aluno, applied to FK_Curso.
        ''' </summary>
        <XmlAttribute("Fk_Curso")> _
    Public Property Fk_Curso() As Integer
        Get
            Dim d As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curso)
            Return If(d Is Nothing, 0, CType(d, Nullable(Of Integer)).Value)

        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Curso, value)
        End Set
    End Property

    ''' <summary>
    ''' Same flag rules as Fk_AlunoHasValue, applied to FK_Curso.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_CursoHasValue() As Boolean
        Get
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curso) Is Nothing) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim hasvalue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Curso)
            If (value = False) Then
                SetColumnValue(Columns.Fk_Curso, Nothing)
            ElseIf (value = True And hasvalue Is Nothing) Then
                SetColumnValue(Columns.Fk_Curso, 0)
            End If
        End Set
    End Property

        ''' <summary>
        ''' String column passed through as is, with no null substitution and no HasValue flag.
        ''' </summary>
        <XmlAttribute("Curso")> _
        Public Property Curso() As String
            Get
                Return GetColumnValue(Of [String])(Columns.Curso)
            End Get
            Set(ByVal value As [String])
                SetColumnValue(Columns.Curso, value)
            End Set
        End Property

        ''' <summary>
        ''' A null year reads back as 0; pair this with AnoLectivoConclusaoInicioHasValue to tell a
        ''' missing year from a stored 0.
        ''' </summary>
        <XmlAttribute("AnoLectivoConclusaoInicio")> _
        Public Property AnoLectivoConclusaoInicio() As Integer
            Get
                Dim d As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivoConclusaoInicio)
                Return If(d Is Nothing, 0, CType(d, Nullable(Of Integer)).Value)

            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLectivoConclusaoInicio, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting False clears the year to null. Setting True stores 0 only when the column is
        ''' null and otherwise keeps the current year.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoLectivoConclusaoInicioHasValue() As Boolean
            Get
                If (GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivoConclusaoInicio) Is Nothing) Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim hasvalue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivoConclusaoInicio)
                If (value = False) Then
                    SetColumnValue(Columns.AnoLectivoConclusaoInicio, Nothing)
                ElseIf (value = True And hasvalue Is Nothing) Then
                    SetColumnValue(Columns.AnoLectivoConclusaoInicio, 0)
                End If
            End Set
        End Property

		''' <summary>
		''' Same null-to-0 mapping as the start year.
		''' </summary>
		<XmlAttribute("AnoLectivoConclusaoTermo")> _
		Public Property AnoLectivoConclusaoTermo() As Integer
			Get
                Dim d As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivoConclusaoTermo)
                Return If(d Is Nothing, 0, CType(d, Nullable(Of Integer)).Value)

            End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.AnoLectivoConclusaoTermo, value)
			End Set
		End Property
		
		''' <summary>
		''' Mirrors AnoLectivoConclusaoInicioHasValue for the end-year column.
		''' </summary>
		<XmlIgnore()> _
		Public Property AnoLectivoConclusaoTermoHasValue() As Boolean
			Get
                If (GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivoConclusaoTermo) Is Nothing) Then
                    Return False
                Else
                    Return True
                End If
			End Get
			Set(ByVal value As Boolean)
                Dim hasvalue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivoConclusaoTermo)
				If (value = False) Then
					SetColumnValue(Columns.AnoLectivoConclusaoTermo, Nothing)
				ElseIf (value = True And hasvalue Is Nothing) Then
					SetColumnValue(Columns.AnoLectivoConclusaoTermo, 0)
				End If
			End Set
		End Property


        ''' <summary>
        ''' A null reads as False, so a False result is ambiguous without RegistoManualHasValue.
        ''' </summary>
        <XmlAttribute("RegistoManual")> _
        Public Property RegistoManual() As Boolean
            Get
                Dim d As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
                Return If(d Is Nothing, False, CType(d, Boolean))

            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.RegistoManual, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores False, not True; the flag only marks a value as
        ''' present. Setting False clears the column to null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property RegistoManualHasValue() As Boolean
            Get
                If (GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual) Is Nothing) Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim hasvalue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
                If (value = False) Then
                    SetColumnValue(Columns.RegistoManual, Nothing)
                ElseIf (value = True And hasvalue Is Nothing) Then
                    SetColumnValue(Columns.RegistoManual, False)
                End If
            End Set
        End Property

		''' <summary>
		''' A null CreatedOn reads back as the fixed year-1900 DateTime built here, not as
		''' DateTime.MinValue.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                Return If(d Is Nothing, New DateTime(1900, 1, 1), CType(d, Nullable(Of DateTime)).Value)

            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
		
		''' <summary>
		''' Setting True on a null column stores the same fixed DateTime that the getter substitutes
		''' for null. CreatedOn therefore reads the same before and after, and only this flag
		''' changes from False to True.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
                If (GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing) Then
                    Return False
                Else
                    Return True
                End If
			End Get
			Set(ByVal value As Boolean)
                Dim hasvalue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If (value = False) Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf (value = True And hasvalue Is Nothing) Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
			End Set
		End Property

		

		''' <summary>
		''' Plain string passthrough, with no HasValue flag.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As [String]
			Get
				Return GetColumnValue(Of [String])(Columns.CreatedBy)
			End Get
			Set(ByVal value As [String])
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

		

		''' <summary>
		''' Same null substitution as CreatedOn.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                Return If(d Is Nothing, New DateTime(1900, 1, 1), CType(d, Nullable(Of DateTime)).Value)

            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
		
		''' <summary>
		''' Same flag rules as CreatedOnHasValue, applied to ModifiedOn.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
                If (GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing) Then
                    Return False
                Else
                    Return True
                End If
			End Get
			Set(ByVal value As Boolean)
                Dim hasvalue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If (value = False) Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf (value = True And hasvalue Is Nothing) Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
			End Set
		End Property

		

		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As [String]
			Get
				Return GetColumnValue(Of [String])(Columns.ModifiedBy)
			End Get
			Set(ByVal value As [String])
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property

		

		''' <summary>
		''' Same null substitution as CreatedOn, so a null DeletedOn and a stored value equal to the
		''' fixed DateTime read identically here.
		''' </summary>
		<XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                Return If(d Is Nothing, New DateTime(1900, 1, 1), CType(d, Nullable(Of DateTime)).Value)

            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property
		
		''' <summary>
		''' Same flag rules as CreatedOnHasValue, applied to DeletedOn.
		''' </summary>
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
                If (GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing) Then
                    Return False
                Else
                    Return True
                End If
			End Get
			Set(ByVal value As Boolean)
                Dim hasvalue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If (value = False) Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf (value = True And hasvalue Is Nothing) Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
			End Set
		End Property

		

		''' <summary>
		''' Plain string passthrough like CreatedBy and ModifiedBy.
		''' </summary>
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As [String]
			Get
				Return GetColumnValue(Of [String])(Columns.DeletedBy)
			End Get
			Set(ByVal value As [String])
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property

        #End Region

		
    #Region "ActiveRecord Support Methods"

        ''' <summary>
        ''' Creates and saves a new row from its arguments, leaving the auto-increment key unset.
        ''' Every nullable column receives a concrete value, because the Integer, Boolean and
        ''' DateTime setters it calls cannot store null. Passing 0 for Fk_Aluno therefore stores 0,
        ''' not null.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Aluno As Integer, ByVal varFk_Curso As Integer, ByVal varCurso As String, ByVal varAnoLectivoConclusaoInicio As Integer, ByVal varAnoLectivoConclusaoTermo As Integer, ByVal varRegistoManual As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As New HabilitacaoLicenciatura()

            item.Fk_Aluno = varFk_Aluno
            item.Fk_Curso = varFk_Curso
            item.Curso = varCurso
            item.AnoLectivoConclusaoInicio = varAnoLectivoConclusaoInicio
            item.AnoLectivoConclusaoTermo = varAnoLectivoConclusaoTermo
            item.RegistoManual = varRegistoManual
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' The save is attributed to the web request's user name when an HttpContext exists,
            ' and otherwise to the name of the current thread principal.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Writes the row with the given primary key without loading it first. Every column,
        ''' including the creation audit columns, is overwritten with the arguments, and no column
        ''' can be set to null through this method.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_HabilitacaoLicenciatura As Integer, ByVal varFk_Aluno As Integer, ByVal varFk_Curso As Integer, ByVal varCurso As String, ByVal varAnoLectivoConclusaoInicio As Integer, ByVal varAnoLectivoConclusaoTermo As Integer, ByVal varRegistoManual As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As New HabilitacaoLicenciatura()
            item.Pk_HabilitacaoLicenciatura = varPk_HabilitacaoLicenciatura
            item.Fk_Aluno = varFk_Aluno
            item.Fk_Curso = varFk_Curso
            item.Curso = varCurso
            item.AnoLectivoConclusaoInicio = varAnoLectivoConclusaoInicio
            item.AnoLectivoConclusaoTermo = varAnoLectivoConclusaoTermo
            item.RegistoManual = varRegistoManual
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' Marking the record as not new makes Save issue an update keyed by
            ' Pk_HabilitacaoLicenciatura instead of an insert.
            item.IsNew = False
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        
    #End Region

    #Region "Typed Columns"

        ''' <summary>
        ''' Index 0 is the first column added in GetTableSchema, the primary key; each accessor
        ''' below follows the same order.
        ''' </summary>
        Public Shared ReadOnly Property Pk_HabilitacaoLicenciaturaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_CursoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property CursoColumn() As TableSchema.TableColumn
            Get
                ' Index 3 is Curso, the fourth column added.
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoConclusaoInicioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoConclusaoTermoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
            Get
                ' Index 6 is RegistoManual, the seventh column added.
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 7 starts the audit columns with CreatedOn.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' Index 12 is DeletedBy, the last column added.
                Return Schema.Columns(12)
            End Get
        End Property

    #End Region

    #Region "Columns Struct"
        ''' <summary>
        ''' Column name strings used as keys by GetColumnValue and SetColumnValue. Each one must
        ''' equal the ColumnName set in GetTableSchema, or the property reads and writes will not
        ''' reach the intended column.
        ''' </summary>
        Public Structure Columns
            Public x As Int32
            ''' <summary>
            ''' Spelled with an uppercase PK prefix to match the schema's ColumnName, although the
            ''' property uses a different casing.
            ''' </summary>
            Public Shared Pk_HabilitacaoLicenciatura As String = "PK_HabilitacaoLicenciatura"
            Public Shared Fk_Aluno As String = "FK_Aluno"
            Public Shared Fk_Curso As String = "FK_Curso"
            Public Shared Curso As String = "Curso"
            Public Shared AnoLectivoConclusaoInicio As String = "AnoLectivoConclusaoInicio"
			Public Shared AnoLectivoConclusaoTermo As String = "AnoLectivoConclusaoTermo"
            Public Shared RegistoManual As String = "RegistoManual"
            Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"
		End Structure		
		#End Region
End Class
End Namespace
