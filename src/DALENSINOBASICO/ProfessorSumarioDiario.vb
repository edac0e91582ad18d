' Maps rows of the CA_ProfessorSumarioDiario table, reached through the
' "SubSonicProviderEnsinoBasico" provider, to a SubSonic ActiveRecord with one typed property per
' column, and adds a reflection-based in-memory filter for a ProfessorSumarioModulo list. The
' table schema is built once, on the first constructor call or the first Schema read, and then
' registered with the provider. After that, CreateQuery, the typed column accessors and the
' Columns name constants all rely on that schema and its column order. Each nullable column reads
' back as 0 or 1900-01-01 when NULL, and a paired HasValue property tells NULL apart from a real
' value. Insert and Update build a record from plain arguments and save it under the current web
' or thread user's name.
Option Explicit On 

Imports System
Imports System.Web
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization
Imports System.Collections.Generic

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the ProfessorSumarioModulo class.
	''' </summary>
    <Serializable()> _
	Public Class ProfessorSumarioModuloCollection
        Inherits ActiveList(Of ProfessorSumarioModulo, ProfessorSumarioModuloCollection)
	
        Public Sub New()
        End Sub
		
		''' <summary>
		''' Filters an existing collection based on the set criteria.
		''' </summary>
		Public Function Filter() As ProfessorSumarioModuloCollection
            ' Walks from the last index down to 0 so that removing an item does not shift the
            ' items still to be visited; a forward loop would skip the element after each removal.
            For i As Integer = Count - 1 To 0 Step -1
                Dim item As ProfessorSumarioModulo = Me(i)
                ' An item survives only if it passes every where in the list; the first where it
                ' fails removes it. With no wheres the collection comes back unchanged.
                For Each wh As Where In wheres
                    ' Reset for each where, so one where's failure never carries over to the next
                    ' where or the next item.
                    Dim shouldDelete As Boolean = False
                    ' The where's ColumnName is looked up by reflection as a property name on the
                    ' item, not as a database column name. The lookup ignores case, so it must
                    ' match the property's spelling apart from case, e.g. Fk_Turma or FK_Turma.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    ' A property without a getter is not tested at all, so a where on a write-only
                    ' property never removes anything.
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only Comparison.Equals is handled. A where with any other comparison
                        ' leaves shouldDelete False, so it keeps every item.
                        Select Case wh.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares boxed values by type as well as by value.
                                ' A property holding Integer 5 does not equal a parameter of Long
                                ' 5, so the item is removed. Two Nothing values count as equal.
                                If Not Object.Equals(val, wh.ParameterValue) Then
                                    shouldDelete = True
                                End If
                        End Select
                    End If
                    If shouldDelete Then
                        Me.Remove(item)
                        ' Once the item is removed, its remaining wheres are skipped and the outer
                        ' loop moves on to the next lower index.
                        Exit For
                    End If
                Next
            Next
			' Filtering happens in place, so the caller's collection is changed and the same
			' instance is returned for chaining.
			Return Me
		End Function
		
	End Class
	''' <summary>
	''' This is an ActiveRecord class which wraps the CA_ProfessorSumarioDiario table.
	''' </summary>
	<Serializable()> _
	Public Class ProfessorSumarioDiario
		Inherits ActiveRecord(Of ProfessorSumarioDiario)
		
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' A blank record: the schema is ensured, column defaults are applied and the record is
		''' marked new, so Save will insert it.
		''' </summary>
		Public Sub New()
		  SetSQLProps()
		  InitSetDefaults()
		  MarkNew()
		End Sub
		
		''' <summary>
		''' Also a new record, but defaults are forced only when useDatabaseDefaults is True. When
		''' it is False, no default is applied at all.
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
		''' Defaults are set first and then replaced by whatever LoadByKey reads for the primary key
		''' value keyID.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Like the key constructor, but loads the record whose columnName equals columnValue.
		''' columnName is a database column name such as "FK_Turma", as in the Columns structure.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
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
		''' Lazy entry point used by CreateQuery and the typed column accessors, so they work even
		''' before any instance has been constructed.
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

			' Makes the build run once. Later calls find the schema initialized and return without
			' rebuilding it or registering it again.
			If Not IsSchemaInitialized Then
                ' The provider name here must match the one used when registering the schema
                ' below, or queries would look in a different provider.
                Dim schema As New TableSchema.Table("CA_ProfessorSumarioDiario", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"


				'columns

				Dim colvarPk_ProfessorSumarioDiario As New TableSchema.TableColumn(schema)
				' Columns are added in a fixed order. The typed accessors further down read them
				' by position, from 0 for this key column to 12 for ModifiedBy, so inserting or
				' reordering a column here shifts every index after it.
				colvarPk_ProfessorSumarioDiario.ColumnName = "PK_ProfessorSumarioDiario"
				colvarPk_ProfessorSumarioDiario.DataType = DbType.Int32
				colvarPk_ProfessorSumarioDiario.MaxLength = 0
				' The database assigns this key. Insert never sets it, while Update must supply it
				' to say which row to change.
				colvarPk_ProfessorSumarioDiario.AutoIncrement = True
				colvarPk_ProfessorSumarioDiario.IsNullable = False
				colvarPk_ProfessorSumarioDiario.IsPrimaryKey = True
				colvarPk_ProfessorSumarioDiario.IsForeignKey = False
				colvarPk_ProfessorSumarioDiario.IsReadOnly = False
				schema.Columns.Add(colvarPk_ProfessorSumarioDiario)

				Dim colvarFk_Professor As New TableSchema.TableColumn(schema)
				colvarFk_Professor.ColumnName = "FK_Professor"
				colvarFk_Professor.DataType = DbType.Int32
				colvarFk_Professor.MaxLength = 0
				colvarFk_Professor.AutoIncrement = False
				' Every column after the key is nullable, which is why each Integer and Date
				' property below has a companion HasValue property.
				colvarFk_Professor.IsNullable = True
				colvarFk_Professor.IsPrimaryKey = False
				colvarFk_Professor.IsForeignKey = False
				colvarFk_Professor.IsReadOnly = False
				schema.Columns.Add(colvarFk_Professor)

				Dim colvarDataSumario As New TableSchema.TableColumn(schema)
				colvarDataSumario.ColumnName = "DataSumario"
				colvarDataSumario.DataType = DbType.DateTime
				colvarDataSumario.MaxLength = 0
				colvarDataSumario.AutoIncrement = False
				colvarDataSumario.IsNullable = True
				colvarDataSumario.IsPrimaryKey = False
				colvarDataSumario.IsForeignKey = False
				colvarDataSumario.IsReadOnly = False
				schema.Columns.Add(colvarDataSumario)

				Dim colvarFk_Turma As New TableSchema.TableColumn(schema)
				colvarFk_Turma.ColumnName = "FK_Turma"
				colvarFk_Turma.DataType = DbType.Int32
				colvarFk_Turma.MaxLength = 0
				colvarFk_Turma.AutoIncrement = False
				colvarFk_Turma.IsNullable = True
				colvarFk_Turma.IsPrimaryKey = False
				colvarFk_Turma.IsForeignKey = False
				colvarFk_Turma.IsReadOnly = False
				schema.Columns.Add(colvarFk_Turma)

				Dim colvarFk_Disciplina As New TableSchema.TableColumn(schema)
				colvarFk_Disciplina.ColumnName = "FK_Disciplina"
				colvarFk_Disciplina.DataType = DbType.Int32
				colvarFk_Disciplina.MaxLength = 0
				colvarFk_Disciplina.AutoIncrement = False
				colvarFk_Disciplina.IsNullable = True
				colvarFk_Disciplina.IsPrimaryKey = False
				colvarFk_Disciplina.IsForeignKey = False
				colvarFk_Disciplina.IsReadOnly = False
				schema.Columns.Add(colvarFk_Disciplina)

				Dim colvarDescricaoSumario As New TableSchema.TableColumn(schema)
				colvarDescricaoSumario.ColumnName = "DescricaoSumario"
				' AnsiString maps to a non-Unicode text column. The declared maximum is 4000
				' characters here and 50 for the other text columns.
				colvarDescricaoSumario.DataType = DbType.AnsiString
				colvarDescricaoSumario.MaxLength = 4000
				colvarDescricaoSumario.AutoIncrement = False
				colvarDescricaoSumario.IsNullable = True
				colvarDescricaoSumario.IsPrimaryKey = False
				colvarDescricaoSumario.IsForeignKey = False
				colvarDescricaoSumario.IsReadOnly = False
				schema.Columns.Add(colvarDescricaoSumario)

				Dim colvarDataGravacao As New TableSchema.TableColumn(schema)
				colvarDataGravacao.ColumnName = "DataGravacao"
				colvarDataGravacao.DataType = DbType.DateTime
				colvarDataGravacao.MaxLength = 0
				colvarDataGravacao.AutoIncrement = False
				colvarDataGravacao.IsNullable = True
				colvarDataGravacao.IsPrimaryKey = False
				colvarDataGravacao.IsForeignKey = False
				colvarDataGravacao.IsReadOnly = False
				schema.Columns.Add(colvarDataGravacao)

				Dim colvarFk_OfertaTurno As New TableSchema.TableColumn(schema)
				colvarFk_OfertaTurno.ColumnName = "FK_OfertaTurno"
				colvarFk_OfertaTurno.DataType = DbType.Int32
				colvarFk_OfertaTurno.MaxLength = 0
				colvarFk_OfertaTurno.AutoIncrement = False
				colvarFk_OfertaTurno.IsNullable = True
				colvarFk_OfertaTurno.IsPrimaryKey = False
				colvarFk_OfertaTurno.IsForeignKey = False
				colvarFk_OfertaTurno.IsReadOnly = False
				schema.Columns.Add(colvarFk_OfertaTurno)

				Dim colvarSumarioAulasConjuntas As New TableSchema.TableColumn(schema)
				colvarSumarioAulasConjuntas.ColumnName = "SumarioAulasConjuntas"
				colvarSumarioAulasConjuntas.DataType = DbType.AnsiString
				colvarSumarioAulasConjuntas.MaxLength = 50
				colvarSumarioAulasConjuntas.AutoIncrement = False
				colvarSumarioAulasConjuntas.IsNullable = True
				colvarSumarioAulasConjuntas.IsPrimaryKey = False
				colvarSumarioAulasConjuntas.IsForeignKey = False
				colvarSumarioAulasConjuntas.IsReadOnly = False
				schema.Columns.Add(colvarSumarioAulasConjuntas)

				Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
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

				' BaseSchema is assigned before registration, so the Schema property sees a
				' non-Nothing value from here on.
				BaseSchema = schema
				' add this schema to the provider
				' so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_ProfessorSumarioDiario",schema)
			End If
		End Sub
		
		''' <summary>
		''' Reading Schema here guarantees the schema is built even if no record has been created
		''' yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
			
		#Region "Props"
		
		<XmlAttribute("Pk_ProfessorSumarioDiario")> _
		Public Property [Pk_ProfessorSumarioDiario]() As Integer
			Get
				' The key column is not nullable, so it is read directly, with no NULL mapping.
				Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorSumarioDiario)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_ProfessorSumarioDiario, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_Professor")> _
		Public Property [Fk_Professor]() As Integer
			Get
                ' A NULL FK_Professor reads as 0. For example, a row with FK_Professor NULL gives
                ' Fk_Professor = 0 and Fk_ProfessorHasValue = False, while a stored 0 gives 0 and
                ' True.
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_Professor) Is Nothing, CType(0, Integer), GetColumnValue(Of Integer)(Columns.Fk_Professor))
			End Get
			Set(ByVal value As Integer)
                ' The setter always stores a real Integer. To write NULL, set Fk_ProfessorHasValue
                ' to False after assigning.
                SetColumnValue(Columns.Fk_Professor, value)
			End Set
		End Property
		
        <XmlIgnore()>
        Public Property [Fk_ProfessorHasValue]() As Boolean
            Get
                ' This is the only way to tell a NULL column from a stored 0, because the value
                ' getter maps both to 0.
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_Professor) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                ' False clears the column to NULL. True fills in 0 only when the column is NULL
                ' and keeps any existing value, so setting True on a column that holds 42 leaves
                ' it at 42.
                If Not value Then
                    SetColumnValue(Columns.Fk_Professor, Nothing)
                ElseIf value And GetColumnValue(Of Integer?)(Columns.Fk_Professor) Is Nothing Then
                    SetColumnValue(Columns.Fk_Professor, CType(0, Integer))
                End If
            End Set
        End Property
		
		<XmlAttribute("DataSumario")> _
		Public Property [DataSumario]() As Date
			Get
                ' A NULL DataSumario reads as 1 January 1900. Use DataSumarioHasValue to tell it
                ' apart from a real date.
                Return If(GetColumnValue(Of DateTime?)(Columns.DataSumario) Is Nothing, CType(New Date(1900, 1, 1), Date), GetColumnValue(Of Date)(Columns.DataSumario))
			End Get
			Set(ByVal value As Date)
                SetColumnValue(Columns.DataSumario, value)
			End Set
		End Property
		
        ''' <summary>
        ''' HasValue flags are left out of XML, while the date itself is an attribute. A NULL date
        ''' is therefore written as 1900-01-01 and read back as a real stored value.
        ''' </summary>
        <XmlIgnore()>
        Public Property [DataSumarioHasValue]() As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.DataSumario) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.DataSumario, Nothing)
                ElseIf value And GetColumnValue(Of DateTime?)(Columns.DataSumario) Is Nothing Then
                    ' Turning HasValue on for a NULL date stores the same 1900-01-01 placeholder
                    ' that the getter reports for NULL.
                    SetColumnValue(Columns.DataSumario, CType(New Date(1900, 1, 1), Date))
                End If
            End Set
        End Property
		
		<XmlAttribute("Fk_Turma")> _
		Public Property [Fk_Turma]() As Integer
			Get
                ' Same 0-for-NULL mapping as Fk_Professor. A 0 read here may be a stored 0 or a
                ' NULL, so check Fk_TurmaHasValue.
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_Turma) Is Nothing, CType(0, Integer), GetColumnValue(Of Integer)(Columns.Fk_Turma))
			End Get
			Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Turma, value)
			End Set
		End Property
		
        <XmlIgnore()>
        Public Property [Fk_TurmaHasValue]() As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_Turma) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    ' Writes NULL for FK_Turma. This is the only way to store NULL in this column,
                    ' because the Fk_Turma setter takes a non-nullable Integer.
                    SetColumnValue(Columns.Fk_Turma, Nothing)
                ElseIf value And GetColumnValue(Of Integer?)(Columns.Fk_Turma) Is Nothing Then
                    SetColumnValue(Columns.Fk_Turma, CType(0, Integer))
                End If
            End Set
        End Property
		
		<XmlAttribute("Fk_Disciplina")> _
		Public Property [Fk_Disciplina]() As Integer
			Get
                ' NULL FK_Disciplina reads as 0, just like the other Integer foreign key columns.
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_Disciplina) Is Nothing, CType(0, Integer), GetColumnValue(Of Integer)(Columns.Fk_Disciplina))
			End Get
			Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Disciplina, value)
			End Set
		End Property
		
        <XmlIgnore()>
        Public Property [Fk_DisciplinaHasValue]() As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_Disciplina) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.Fk_Disciplina, Nothing)
                ElseIf value And GetColumnValue(Of Integer?)(Columns.Fk_Disciplina) Is Nothing Then
                    SetColumnValue(Columns.Fk_Disciplina, CType(0, Integer))
                End If
            End Set
        End Property
		
		<XmlAttribute("DescricaoSumario")> _
		Public Property [DescricaoSumario]() As String
			Get
				' Text columns have no mapping. A NULL DescricaoSumario comes back as whatever
				' GetColumnValue returns for it, and a value is passed to the column unchanged.
				Return GetColumnValue(Of String)(Columns.DescricaoSumario)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DescricaoSumario, value)
			End Set
		End Property
		
		<XmlAttribute("DataGravacao")> _
		Public Property [DataGravacao]() As Date
			Get
                ' NULL DataGravacao reads as 1900-01-01. Use DataGravacaoHasValue before treating
                ' it as a real date.
                Return If(GetColumnValue(Of DateTime?)(Columns.DataGravacao) Is Nothing, CType(New Date(1900, 1, 1), Date), GetColumnValue(Of Date)(Columns.DataGravacao))
			End Get
			Set(ByVal value As Date)
                SetColumnValue(Columns.DataGravacao, value)
			End Set
		End Property
		
        <XmlIgnore()>
        Public Property [DataGravacaoHasValue]() As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.DataGravacao) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.DataGravacao, Nothing)
                ElseIf value And GetColumnValue(Of DateTime?)(Columns.DataGravacao) Is Nothing Then
                    SetColumnValue(Columns.DataGravacao, CType(New Date(1900, 1, 1), Date))
                End If
            End Set
        End Property
		
		<XmlAttribute("Fk_OfertaTurno")> _
		Public Property [Fk_OfertaTurno]() As Integer
			Get
                ' NULL FK_OfertaTurno reads as 0. Its HasValue companion follows the same rules as
                ' the other Integer foreign keys.
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_OfertaTurno) Is Nothing, CType(0, Integer), GetColumnValue(Of Integer)(Columns.Fk_OfertaTurno))
			End Get
			Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_OfertaTurno, value)
			End Set
		End Property
		
        <XmlIgnore()>
        Public Property [Fk_OfertaTurnoHasValue]() As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_OfertaTurno) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.Fk_OfertaTurno, Nothing)
                ElseIf value And GetColumnValue(Of Integer?)(Columns.Fk_OfertaTurno) Is Nothing Then
                    SetColumnValue(Columns.Fk_OfertaTurno, CType(0, Integer))
                End If
            End Set
        End Property
		
		<XmlAttribute("SumarioAulasConjuntas")> _
		Public Property [SumarioAulasConjuntas]() As String
			Get
				' The schema declares this column as at most 50 non-Unicode characters, but the
				' property itself accepts a string of any length.
				Return GetColumnValue(Of String)(Columns.SumarioAulasConjuntas)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.SumarioAulasConjuntas, value)
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property [CreatedOn]() As Date
			Get
                ' CreatedOn is an ordinary column here: its value is read and written like any
                ' other date, and the getter maps NULL to 1900-01-01.
                Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing, CType(New Date(1900, 1, 1), Date), GetColumnValue(Of Date)(Columns.CreatedOn))
			End Get
			Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
        <XmlIgnore()>
        Public Property [CreatedOnHasValue]() As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, CType(New Date(1900, 1, 1), Date))
                End If
            End Set
        End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property [CreatedBy]() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property [ModifiedOn]() As Date
			Get
                ' NULL ModifiedOn reads as 1900-01-01, the same as CreatedOn.
                Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing, CType(New Date(1900, 1, 1), Date), GetColumnValue(Of Date)(Columns.ModifiedOn))
			End Get
			Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
        <XmlIgnore()>
        Public Property [ModifiedOnHasValue]() As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, CType(New Date(1900, 1, 1), Date))
                End If
            End Set
        End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property [ModifiedBy]() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		#End Region
		
		
		''' <summary>
		''' Creates and saves a new row from plain values. Because each Integer and Date argument
		''' goes through a non-nullable setter, the new row never gets NULL in those columns:
		''' passing 0 stores 0, not NULL. The key is left for the database to assign.
		''' </summary>
		Public Shared Sub Insert(varFk_Professor As Integer,varDataSumario As Date,varFk_Turma As Integer,varFk_Disciplina As Integer,varDescricaoSumario As String,varDataGravacao As Date,varFk_OfertaTurno As Integer,varSumarioAulasConjuntas As String,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String)
			' The default constructor applies defaults and marks the record new, so the Save below
			' inserts a row.
			Dim item As New ProfessorSumarioDiario()
			
			item.Fk_Professor = varFk_Professor
			
			item.DataSumario = varDataSumario
			
			item.Fk_Turma = varFk_Turma
			
			item.Fk_Disciplina = varFk_Disciplina
			
			item.DescricaoSumario = varDescricaoSumario
			
			item.DataGravacao = varDataGravacao
			
			item.Fk_OfertaTurno = varFk_OfertaTurno
			
			item.SumarioAulasConjuntas = varSumarioAulasConjuntas
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy

            ' During a web request the saving user is the request's identity. Otherwise, for
            ' example in a batch job, it is the current thread principal's name.
            If (HttpContext.Current IsNot Nothing) Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub
		
		''' <summary>
		''' Overwrites every column of the row whose key is varPk_ProfessorSumarioDiario with the
		''' given values, including the Created and Modified columns. No row is read first, so any
		''' column not meant to change must be passed with its current value.
		''' </summary>
		Public Shared Sub Update(varPk_ProfessorSumarioDiario As Integer,varFk_Professor As Integer,varDataSumario As Date,varFk_Turma As Integer,varFk_Disciplina As Integer,varDescricaoSumario As String,varDataGravacao As Date,varFk_OfertaTurno As Integer,varSumarioAulasConjuntas As String,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String)
			Dim item As New ProfessorSumarioDiario()
			
				' The key chooses which row the save will update.
				item.Pk_ProfessorSumarioDiario = varPk_ProfessorSumarioDiario
			
				item.Fk_Professor = varFk_Professor
			
				item.DataSumario = varDataSumario
			
				item.Fk_Turma = varFk_Turma
			
				item.Fk_Disciplina = varFk_Disciplina
			
				item.DescricaoSumario = varDescricaoSumario
			
				item.DataGravacao = varDataGravacao
			
				item.Fk_OfertaTurno = varFk_OfertaTurno
			
				item.SumarioAulasConjuntas = varSumarioAulasConjuntas
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
			' The constructor marked the record new. Without this line Save would insert a new row
			' instead of updating the one with this key.
			item.IsNew = False

            ' The saving user is chosen the same way as in Insert: the web request identity if
            ' there is one, otherwise the thread principal.
            If (HttpContext.Current IsNot Nothing) Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub
		
		#Region "Typed Columns"
		
		
        ''' <summary>
        ''' Accessors return schema columns by position, so each index must match the order in which
        ''' GetTableSchema adds the columns. Index 0 is PK_ProfessorSumarioDiario.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ProfessorSumarioDiarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
		
        
        Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
		
        
        Public Shared ReadOnly Property DataSumarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
		
        
        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
		
        
        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
		
        
        Public Shared ReadOnly Property DescricaoSumarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
		
        
        Public Shared ReadOnly Property DataGravacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
		
        
        Public Shared ReadOnly Property Fk_OfertaTurnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
		
        
        Public Shared ReadOnly Property SumarioAulasConjuntasColumn() As TableSchema.TableColumn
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
                ' Index 10 is the eleventh column added, CreatedBy. A change to the column order
                ' must update these indexes to match.
                Return Schema.Columns(10)
            End Get
        End Property
		
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
		
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
		
		#End Region
		#Region "Columns Struct"
		''' <summary>
		''' Database column names used by the properties with GetColumnValue and SetColumnValue.
		''' They must be spelled exactly as the ColumnName values in GetTableSchema.
		''' </summary>
		Public Structure Columns
			
			''' <summary>
			''' Visual Basic requires a structure to declare at least one instance member, and every
			''' other member here is Shared.
			''' </summary>
			Public x As Integer
			Public Shared [Pk_ProfessorSumarioDiario] As String = "PK_ProfessorSumarioDiario"
			''' <summary>
			''' The database spelling is "FK_Professor" while the property is Fk_Professor, so code
			''' that mixes column names and property names must allow for the difference in case.
			''' </summary>
			Public Shared [Fk_Professor] As String = "FK_Professor"
			Public Shared [DataSumario] As String = "DataSumario"
			Public Shared [Fk_Turma] As String = "FK_Turma"
			Public Shared [Fk_Disciplina] As String = "FK_Disciplina"
			Public Shared [DescricaoSumario] As String = "DescricaoSumario"
			Public Shared [DataGravacao] As String = "DataGravacao"
			''' <summary>
			''' Here too the column name uses "FK_", matching the schema, while the property uses
			''' "Fk_".
			''' </summary>
			Public Shared [Fk_OfertaTurno] As String = "FK_OfertaTurno"
			Public Shared [SumarioAulasConjuntas] As String = "SumarioAulasConjuntas"
			Public Shared [CreatedOn] As String = "CreatedOn"
			Public Shared [CreatedBy] As String = "CreatedBy"
			Public Shared [ModifiedOn] As String = "ModifiedOn"
			Public Shared [ModifiedBy] As String = "ModifiedBy"
		End Structure
		#End Region
		
	End Class
	
End Namespace
