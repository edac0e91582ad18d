' Maps the M_Sumario table of the SubSonicProviderEFA provider to the ActiveRecord class Sumario
' and its ActiveList collection, covering thirteen columns. Constructors and shared accessors make
' sure the schema is built once and registered with the provider before any load, query or save,
' and the typed column accessors index that schema by the order in which columns are added. All
' columns but the key are nullable: each nullable integer has a HasValue partner that can write or
' detect NULL, and two fetch properties resolve related rows by key. Filter prunes loaded items in
' memory, and shared Insert and Update save rows from plain arguments.
Option Explicit On
Option Strict On

Imports System
Imports System.Collections.Generic
Imports InovarMais.Core

Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALEducacaoFormacaoAdultos
''' <summary>
''' Strongly-typed collection for the Sumario class.
''' </summary>
' <remarks>
' This object is an ActiveRecord collection - meaning it can be saved to the database as a whole collection
' Any and all database commands can be applied to this collection
' All initial loading is done ad-hoc, using a var loader interface...use the Where property to add 
' your own where statements about the data
' </remarks>
<Serializable()> _
Partial Public Class SumarioCollection
    Inherits ActiveList(Of Sumario, SumarioCollection)

    ''' <summary>
    ''' Removes loaded items that fail any Equals where and keeps the rest in their original order.
    ''' Example: items with Fk_Turma 5, 8, 5 and a where on fk_turma with value 5 keep the two items
    ''' holding 5, because the property name is matched ignoring case.
    ''' </summary>
    Public Function Filter() As SumarioCollection
        ' Iterating from the end lets Remove shrink the list without skipping the item that moves
        ' into a freed index.
        For i As Integer = (Me.Count - 1) To 0 Step -1
            Dim item As Sumario = Me(i)
            ' Wheres combine as AND; the first failed where drops the item and ends the check.
            For Each wt As Where In wheres
                Dim bMatch As Boolean = False
                Select Case wt.ColumnName
                    ' Property lookup is case-insensitive here, so a ColumnName of "sumario" still
                    ' reaches the Sumario property; the X-suffixed fallback is tried only when
                    ' that first lookup finds nothing.
                    Case Else
                        ' ColumnName must be a public property of the runtime item type, apart from case. The value
                        ' read may be Nothing, which matches only a Nothing parameter value; the
                        ' text columns here may hold NULL.
                        Dim propInfo As Reflection.PropertyInfo = item.GetType().GetProperty(wt.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                        ' A column named like its class, such as Sumario, is the property SumarioX.
                        If propInfo Is Nothing Then propInfo = item.GetType().GetProperty(wt.ColumnName & "X", Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                        ' After the fallback, propInfo holds the property the where refers to, and
                        ' its getter is used only when the property is readable.
                        If propInfo.CanRead Then
                            Dim val As Object = propInfo.GetValue(item, Nothing)
                            ' Only Comparison.Equals is handled; wheres with any other Comparison
                            ' never remove an item.
                            Select Case wt.Comparison
                                Case Comparison.Equals
                                    ' Object.Equals compares value and type, so a ParameterValue
                                    ' of 5 as Long fails against an Integer property value of 5
                                    ' and removes the item.
                                    If Not Object.Equals(val, wt.ParameterValue) Then
                                        bMatch = True
                                    End If
                            End Select
                        End If
                End Select
                If bMatch Then
                    ' The item is removed once and the where loop ends, so later wheres never see
                    ' a removed item.
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' Returns this same, possibly shortened, collection.
        Return Me
    End Function
End Class
''' <summary>
''' This is an ActiveRecord class which wraps the M_Sumario table.
''' </summary>
<Serializable()> _
Partial Public Class Sumario
    Inherits ActiveRecord(Of Sumario)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Schema first, then defaults, then MarkNew; without MarkNew a later Save would not insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' True applies ForceDefaults; False applies no defaults. Both paths still mark the record as
    ''' new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Shared default step for the constructors that set defaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads by primary key; defaults are applied beforehand, and the record is not marked new.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by one column equality, where columnName is a table column name as listed in Columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Each constructor calls this first, so the schema exists before defaults or loads touch
    ''' column values.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessors"

    ''' <summary>
    ''' Builds the schema lazily, so CreateQuery and the typed column accessors can run before any
    ''' Sumario exists.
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
        ' Builds once: when IsSchemaInitialized is True the provider already holds the schema and
        ' nothing is redone.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("M_Sumario", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkSumario As New TableSchema.TableColumn(schema)
            colvarPkSumario.ColumnName = "Pk_Sumario"
            colvarPkSumario.DataType = DbType.Int32
            colvarPkSumario.MaxLength = 0
            ' AutoIncrement key from the database; Insert never sets Pk_Sumario.
            colvarPkSumario.AutoIncrement = True
            colvarPkSumario.IsNullable = False
            colvarPkSumario.IsPrimaryKey = True
            colvarPkSumario.IsForeignKey = False
            colvarPkSumario.IsReadOnly = False
            ' Add order fixes positions for the typed column accessors, from Pk_Sumario at 0 to
            ' Fk_ModuloUfcdTurma at 12; adding or moving a column shifts every later index.
            schema.Columns.Add(colvarPkSumario)

            Dim colvarFkTurma As New TableSchema.TableColumn(schema)
            colvarFkTurma.ColumnName = "Fk_Turma"
            colvarFkTurma.DataType = DbType.Int32
            colvarFkTurma.MaxLength = 0
            colvarFkTurma.AutoIncrement = False
            ' Nullable and not marked as a foreign key, though the Turma property below resolves a
            ' row through it.
            colvarFkTurma.IsNullable = True
            colvarFkTurma.IsPrimaryKey = False
            colvarFkTurma.IsForeignKey = False
            colvarFkTurma.IsReadOnly = False
            schema.Columns.Add(colvarFkTurma)

            Dim colvarFkDisciplina As New TableSchema.TableColumn(schema)
            colvarFkDisciplina.ColumnName = "Fk_Disciplina"
            colvarFkDisciplina.DataType = DbType.Int32
            colvarFkDisciplina.MaxLength = 0
            colvarFkDisciplina.AutoIncrement = False
            ' Fk_Disciplina and Fk_TemaProg below are nullable integers with no fetch property in
            ' this class.
            colvarFkDisciplina.IsNullable = True
            colvarFkDisciplina.IsPrimaryKey = False
            colvarFkDisciplina.IsForeignKey = False
            colvarFkDisciplina.IsReadOnly = False
            schema.Columns.Add(colvarFkDisciplina)

            Dim colvarFkTemaProg As New TableSchema.TableColumn(schema)
            colvarFkTemaProg.ColumnName = "Fk_TemaProg"
            colvarFkTemaProg.DataType = DbType.Int32
            colvarFkTemaProg.MaxLength = 0
            colvarFkTemaProg.AutoIncrement = False
            colvarFkTemaProg.IsNullable = True
            colvarFkTemaProg.IsPrimaryKey = False
            colvarFkTemaProg.IsForeignKey = False
            colvarFkTemaProg.IsReadOnly = False
            schema.Columns.Add(colvarFkTemaProg)

            Dim colvarData As New TableSchema.TableColumn(schema)
            colvarData.ColumnName = "Data"
            colvarData.DataType = DbType.AnsiString
            ' Data, HoraInicio and HoraFim are nullable text of declared length 50, so dates and
            ' times are held as strings.
            colvarData.MaxLength = 50
            colvarData.AutoIncrement = False
            colvarData.IsNullable = True
            colvarData.IsPrimaryKey = False
            colvarData.IsForeignKey = False
            colvarData.IsReadOnly = False
            schema.Columns.Add(colvarData)

            Dim colvarHoraInicio As New TableSchema.TableColumn(schema)
            colvarHoraInicio.ColumnName = "HoraInicio"
            colvarHoraInicio.DataType = DbType.AnsiString
            colvarHoraInicio.MaxLength = 50
            colvarHoraInicio.AutoIncrement = False
            colvarHoraInicio.IsNullable = True
            colvarHoraInicio.IsPrimaryKey = False
            colvarHoraInicio.IsForeignKey = False
            colvarHoraInicio.IsReadOnly = False
            schema.Columns.Add(colvarHoraInicio)

            Dim colvarHoraFim As New TableSchema.TableColumn(schema)
            colvarHoraFim.ColumnName = "HoraFim"
            colvarHoraFim.DataType = DbType.AnsiString
            colvarHoraFim.MaxLength = 50
            colvarHoraFim.AutoIncrement = False
            colvarHoraFim.IsNullable = True
            colvarHoraFim.IsPrimaryKey = False
            colvarHoraFim.IsForeignKey = False
            colvarHoraFim.IsReadOnly = False
            schema.Columns.Add(colvarHoraFim)

            Dim colvarSumario As New TableSchema.TableColumn(schema)
            colvarSumario.ColumnName = "Sumario"
            colvarSumario.DataType = DbType.AnsiString
            ' Declared length 4000 for the summary text, the widest column in the table.
            colvarSumario.MaxLength = 4000
            colvarSumario.AutoIncrement = False
            colvarSumario.IsNullable = True
            colvarSumario.IsPrimaryKey = False
            colvarSumario.IsForeignKey = False
            colvarSumario.IsReadOnly = False
            schema.Columns.Add(colvarSumario)

            Dim colvarFkProfessorSubstituto As New TableSchema.TableColumn(schema)
            colvarFkProfessorSubstituto.ColumnName = "Fk_ProfessorSubstituto"
            colvarFkProfessorSubstituto.DataType = DbType.Int32
            colvarFkProfessorSubstituto.MaxLength = 0
            colvarFkProfessorSubstituto.AutoIncrement = False
            ' Fk_ProfessorSubstituto, Fk_Pauta and Fk_ProfessorSubstitutoPauta are nullable
            ' integers, each paired with a HasValue property.
            colvarFkProfessorSubstituto.IsNullable = True
            colvarFkProfessorSubstituto.IsPrimaryKey = False
            colvarFkProfessorSubstituto.IsForeignKey = False
            colvarFkProfessorSubstituto.IsReadOnly = False
            schema.Columns.Add(colvarFkProfessorSubstituto)

            Dim colvarFkPauta As New TableSchema.TableColumn(schema)
            colvarFkPauta.ColumnName = "Fk_Pauta"
            colvarFkPauta.DataType = DbType.Int32
            colvarFkPauta.MaxLength = 0
            colvarFkPauta.AutoIncrement = False
            colvarFkPauta.IsNullable = True
            colvarFkPauta.IsPrimaryKey = False
            colvarFkPauta.IsForeignKey = False
            colvarFkPauta.IsReadOnly = False
            schema.Columns.Add(colvarFkPauta)

            Dim colvarFkProfessorSubstitutoPauta As New TableSchema.TableColumn(schema)
            colvarFkProfessorSubstitutoPauta.ColumnName = "Fk_ProfessorSubstitutoPauta"
            colvarFkProfessorSubstitutoPauta.DataType = DbType.Int32
            colvarFkProfessorSubstitutoPauta.MaxLength = 0
            colvarFkProfessorSubstitutoPauta.AutoIncrement = False
            colvarFkProfessorSubstitutoPauta.IsNullable = True
            colvarFkProfessorSubstitutoPauta.IsPrimaryKey = False
            colvarFkProfessorSubstitutoPauta.IsForeignKey = False
            colvarFkProfessorSubstitutoPauta.IsReadOnly = False
            schema.Columns.Add(colvarFkProfessorSubstitutoPauta)

            Dim colvarProfessorSubstitutoPauta As New TableSchema.TableColumn(schema)
            colvarProfessorSubstitutoPauta.ColumnName = "ProfessorSubstitutoPauta"
            colvarProfessorSubstitutoPauta.DataType = DbType.AnsiString
            ' Nullable text of declared length 50, stored next to Fk_ProfessorSubstitutoPauta.
            colvarProfessorSubstitutoPauta.MaxLength = 50
            colvarProfessorSubstitutoPauta.AutoIncrement = False
            colvarProfessorSubstitutoPauta.IsNullable = True
            colvarProfessorSubstitutoPauta.IsPrimaryKey = False
            colvarProfessorSubstitutoPauta.IsForeignKey = False
            colvarProfessorSubstitutoPauta.IsReadOnly = False
            schema.Columns.Add(colvarProfessorSubstitutoPauta)

            Dim colvarFkModuloUfcdTurma As New TableSchema.TableColumn(schema)
            colvarFkModuloUfcdTurma.ColumnName = "Fk_ModuloUfcdTurma"
            colvarFkModuloUfcdTurma.DataType = DbType.Int32
            colvarFkModuloUfcdTurma.MaxLength = 0
            colvarFkModuloUfcdTurma.AutoIncrement = False
            ' Nullable here, unlike the required Fk_ModuloUfcdTurma in M_ProfessorUfcd, so
            ' Fk_ModuloUfcdTurmaHasValue exists for it.
            colvarFkModuloUfcdTurma.IsNullable = True
            colvarFkModuloUfcdTurma.IsPrimaryKey = False
            colvarFkModuloUfcdTurma.IsForeignKey = False
            colvarFkModuloUfcdTurma.IsReadOnly = False
            schema.Columns.Add(colvarFkModuloUfcdTurma)

            ' Setting BaseSchema is what lets the Schema property return without rebuilding on
            ' later calls.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEFA").AddSchema("M_Sumario", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a query on M_Sumario; reading Schema first builds the schema when needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    <XmlAttribute("Pk_Sumario")> _
    Public Property Pk_Sumario() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Sumario)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Sumario, value)
        End Set
    End Property

    <XmlAttribute("Fk_Turma")> _
    Public Property Fk_Turma() As Integer
        Get
            ' Reads the column as a plain Integer although it is nullable; Fk_TurmaHasValue is the
            ' way to learn whether it is NULL.
            Return GetColumnValue(Of Integer)(Columns.Fk_Turma)
        End Get
        Set(ByVal value As Integer)
            ' Assigning an Integer stores a value, never NULL; clearing goes through
            ' Fk_TurmaHasValue.
            SetColumnValue(Columns.Fk_Turma, value)
        End Set
    End Property

    ''' <summary>
    ''' Kept out of XML output, since it only reports and controls the NULL state of Fk_Turma.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TurmaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma).HasValue()
        End Get
        Set(ByVal value As Boolean)
            Dim isNull As Boolean = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma) Is Nothing
            ' False stores NULL. True stores 0 only when Fk_Turma is NULL and leaves a stored
            ' number alone: NULL set True becomes 0, while 3 set True stays 3.
            If Not value Then
                SetColumnValue(Columns.Fk_Turma, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.Fk_Turma, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Disciplina")> _
    Public Property Fk_Disciplina() As Integer
        Get
            ' Read as a plain Integer; Fk_DisciplinaHasValue says whether the column holds a
            ' value.
            Return GetColumnValue(Of Integer)(Columns.Fk_Disciplina)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Disciplina, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_DisciplinaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina).HasValue()
        End Get
        Set(ByVal value As Boolean)
            Dim isNull As Boolean = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina) Is Nothing
            ' Same rule as Fk_TurmaHasValue: False stores NULL, True on a NULL column stores 0,
            ' and True on a set column changes nothing.
            If Not value Then
                SetColumnValue(Columns.Fk_Disciplina, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.Fk_Disciplina, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_TemaProg")> _
    Public Property Fk_TemaProg() As Integer
        Get
            ' Read as a plain Integer; whether the column is NULL comes from Fk_TemaProgHasValue.
            Return GetColumnValue(Of Integer)(Columns.Fk_TemaProg)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_TemaProg, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_TemaProgHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TemaProg).HasValue()
        End Get
        Set(ByVal value As Boolean)
            Dim isNull As Boolean = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TemaProg) Is Nothing
            ' False clears to NULL, and True fills 0 only into a NULL column.
            If Not value Then
                SetColumnValue(Columns.Fk_TemaProg, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.Fk_TemaProg, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Data")> _
    Public Property Data() As String
        Get
            ' Text column that can be NULL; stored and returned as given, with no date parsing.
            Return GetColumnValue(Of String)(Columns.Data)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property

    <XmlAttribute("HoraInicio")> _
    Public Property HoraInicio() As String
        Get
            ' HoraInicio and HoraFim are stored and returned as text, with no time parsing.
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

    <XmlAttribute("Sumario")> _
    Public Property Sumario() As String
        Get
            ' Property with the same name as the class; it maps the Sumario column of up to 4000
            ' characters.
            Return GetColumnValue(Of String)(Columns.Sumario)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sumario, value)
        End Set
    End Property

    <XmlAttribute("Fk_ProfessorSubstituto")> _
    Public Property Fk_ProfessorSubstituto() As Integer
        Get
            ' Read as a plain Integer; Fk_ProfessorSubstitutoHasValue tells whether a substitute
            ' is recorded.
            Return GetColumnValue(Of Integer)(Columns.Fk_ProfessorSubstituto)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ProfessorSubstituto, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_ProfessorSubstitutoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorSubstituto).HasValue()
        End Get
        Set(ByVal value As Boolean)
            Dim isNull As Boolean = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorSubstituto) Is Nothing
            ' False clears to NULL; True writes 0 only when no value is stored yet.
            If Not value Then
                SetColumnValue(Columns.Fk_ProfessorSubstituto, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.Fk_ProfessorSubstituto, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Pauta")> _
    Public Property Fk_Pauta() As Integer
        Get
            ' Read as a plain Integer; Fk_PautaHasValue reports the NULL state.
            Return GetColumnValue(Of Integer)(Columns.Fk_Pauta)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Pauta, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_PautaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pauta).HasValue()
        End Get
        Set(ByVal value As Boolean)
            Dim isNull As Boolean = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pauta) Is Nothing
            ' False clears Fk_Pauta to NULL; True writes 0 only into a NULL column.
            If Not value Then
                SetColumnValue(Columns.Fk_Pauta, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.Fk_Pauta, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_ProfessorSubstitutoPauta")> _
    Public Property Fk_ProfessorSubstitutoPauta() As Integer
        Get
            ' Read as a plain Integer; Fk_ProfessorSubstitutoPautaHasValue reports whether it is
            ' set.
            Return GetColumnValue(Of Integer)(Columns.Fk_ProfessorSubstitutoPauta)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ProfessorSubstitutoPauta, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_ProfessorSubstitutoPautaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorSubstitutoPauta).HasValue()
        End Get
        Set(ByVal value As Boolean)
            Dim isNull As Boolean = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorSubstitutoPauta) Is Nothing
            ' False clears to NULL; True writes 0 only when the column is NULL now.
            If Not value Then
                SetColumnValue(Columns.Fk_ProfessorSubstitutoPauta, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.Fk_ProfessorSubstitutoPauta, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ProfessorSubstitutoPauta")> _
    Public Property ProfessorSubstitutoPauta() As String
        Get
            ' Nullable text column, passed through unchanged in both directions.
            Return GetColumnValue(Of String)(Columns.ProfessorSubstitutoPauta)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ProfessorSubstitutoPauta, value)
        End Set
    End Property

    <XmlAttribute("Fk_ModuloUfcdTurma")> _
    Public Property Fk_ModuloUfcdTurma() As Integer
        Get
            ' Read as a plain Integer; the ModuloUfcdTurma property fetches by this value.
            Return GetColumnValue(Of Integer)(Columns.Fk_ModuloUfcdTurma)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ModuloUfcdTurma, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_ModuloUfcdTurmaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ModuloUfcdTurma).HasValue()
        End Get
        Set(ByVal value As Boolean)
            Dim isNull As Boolean = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ModuloUfcdTurma) Is Nothing
            ' False clears to NULL; True writes 0 only when the column holds no value yet.
            If Not value Then
                SetColumnValue(Columns.Fk_ModuloUfcdTurma, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.Fk_ModuloUfcdTurma, 0)
            End If
        End Set
    End Property

#End Region

#Region "ForeignKey Properties"

    Public Property Turma() As Turma
        Get
            ' Fetches the Turma row by Fk_Turma on every read; no copy is kept in this class.
            Return Turma.FetchByID(Me.Fk_Turma)
        End Get
        Set(ByVal value As Turma)
            ' Stores only the given Turma's key; value must not be Nothing, since its Pk_Turma is
            ' read.
            SetColumnValue("Fk_Turma", value.Pk_Turma)
        End Set
    End Property

    Public Property ModuloUfcdTurma() As ModuloUfcdTurma
        Get
            ' Fetches by Fk_ModuloUfcdTurma on each read, with no caching in this class.
            Return ModuloUfcdTurma.FetchByID(Me.Fk_ModuloUfcdTurma)
        End Get
        Set(ByVal value As ModuloUfcdTurma)
            ' Writes the given object's Pk_ModuloUfcdTurma into the column; value must not be
            ' Nothing.
            SetColumnValue("Fk_ModuloUfcdTurma", value.Pk_ModuloUfcdTurma)
        End Set
    End Property

#End Region

#Region "Utility Methods"

    ''' <summary>
    ''' Inserts a new row with twelve column values. Every integer column receives the passed
    ''' number, so this path never stores NULL in them; the key comes from the database.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Turma As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_TemaProg As Integer, ByVal varData As String _
        , ByVal varHoraInicio As String, ByVal varHoraFim As String, ByVal varSumario As String, ByVal varFk_ProfessorSubstituto As Integer _
        , ByVal varFk_Pauta As Integer, ByVal varFk_ProfessorSubstitutoPauta As Integer, ByVal varProfessorSubstitutoPauta As String, ByVal varFk_ModuloUfcdTurma As Integer)
        Dim item As New Sumario()

        item.Fk_Turma = varFk_Turma

        item.Fk_Disciplina = varFk_Disciplina

        item.Fk_TemaProg = varFk_TemaProg

        item.Data = varData

        item.HoraInicio = varHoraInicio

        item.HoraFim = varHoraFim

        item.Sumario = varSumario

        item.Fk_ProfessorSubstituto = varFk_ProfessorSubstituto

        item.Fk_Pauta = varFk_Pauta

        item.Fk_ProfessorSubstitutoPauta = varFk_ProfessorSubstitutoPauta

        item.ProfessorSubstitutoPauta = varProfessorSubstitutoPauta

        item.Fk_ModuloUfcdTurma = varFk_ModuloUfcdTurma

        ' The name passed to Save is the web request's user inside a request, and otherwise the
        ' thread's current principal.
        If (Not System.Web.HttpContext.Current Is Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the row with key varPk_Sumario without loading it first; each of the twelve
    ''' non-key columns takes its argument, so integer columns end up with numbers rather than NULL.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Sumario As Integer, ByVal varFk_Turma As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_TemaProg As Integer, ByVal varData As String _
        , ByVal varHoraInicio As String, ByVal varHoraFim As String, ByVal varSumario As String, ByVal varFk_ProfessorSubstituto As Integer _
        , ByVal varFk_Pauta As Integer, ByVal varFk_ProfessorSubstitutoPauta As Integer, ByVal varProfessorSubstitutoPauta As String, ByVal varFk_ModuloUfcdTurma As Integer)
        Dim item As New Sumario()

        item.Pk_Sumario = varPk_Sumario

        item.Fk_Turma = varFk_Turma

        item.Fk_Disciplina = varFk_Disciplina

        item.Fk_TemaProg = varFk_TemaProg

        item.Data = varData

        item.HoraInicio = varHoraInicio

        item.HoraFim = varHoraFim

        item.Sumario = varSumario

        item.Fk_ProfessorSubstituto = varFk_ProfessorSubstituto

        item.Fk_Pauta = varFk_Pauta

        item.Fk_ProfessorSubstitutoPauta = varFk_ProfessorSubstitutoPauta

        item.ProfessorSubstitutoPauta = varProfessorSubstitutoPauta

        item.Fk_ModuloUfcdTurma = varFk_ModuloUfcdTurma

        ' Clearing IsNew, which the constructor set through MarkNew, makes Save update the row
        ' with this key rather than insert.
        item.IsNew = False

        If (Not System.Web.HttpContext.Current Is Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each typed column accessor returns Schema.Columns at a fixed position; Pk_Sumario is 0
    ''' because it is added first in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_SumarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TemaProgColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property HoraFimColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property SumarioColumn() As TableSchema.TableColumn
        Get
            ' Index 7 is the Sumario text column, the eighth added in GetTableSchema.
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProfessorSubstitutoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PautaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProfessorSubstitutoPautaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property ProfessorSubstitutoPautaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ModuloUfcdTurmaColumn() As TableSchema.TableColumn
        Get
            ' Index 12 is the last column added, Fk_ModuloUfcdTurma.
            Return Schema.Columns(12)
        End Get
    End Property


#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Column names as shared strings, used by every property so each name is spelled once.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' Visual Basic needs at least one instance member in a structure; x only satisfies that.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_Sumario As String = "Pk_Sumario"
        Public Shared Fk_Turma As String = "Fk_Turma"
        Public Shared Fk_Disciplina As String = "Fk_Disciplina"
        Public Shared Fk_TemaProg As String = "Fk_TemaProg"
        Public Shared Data As String = "Data"
        Public Shared HoraInicio As String = "HoraInicio"
        Public Shared HoraFim As String = "HoraFim"
        Public Shared Sumario As String = "Sumario"
        Public Shared Fk_ProfessorSubstituto As String = "Fk_ProfessorSubstituto"
        Public Shared Fk_Pauta As String = "Fk_Pauta"
        Public Shared Fk_ProfessorSubstitutoPauta As String = "Fk_ProfessorSubstitutoPauta"
        Public Shared ProfessorSubstitutoPauta As String = "ProfessorSubstitutoPauta"
        Public Shared Fk_ModuloUfcdTurma As String = "Fk_ModuloUfcdTurma"
    End Structure


#End Region

End Class
End Namespace
