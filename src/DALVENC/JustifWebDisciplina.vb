' Maps the dbo.JustifWebDisciplinas table through SubSonic. JustifWebDisciplina is an ActiveRecord
' whose shared schema of eleven columns is built on first use, and JustifWebDisciplinaCollection
' is its typed list with an in-memory filter. Every constructor and the Schema property go through
' SetSQLProps. This ensures the table description exists and is registered with the
' SubSonicProviderVencimentosP provider before values are read or written. Properties address row
' values by the names in Columns, while the typed column accessors pick columns by position, so
' both depend on how GetTableSchema spells and orders its columns.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Web
Imports System.Web.Caching
Imports System.Collections.Generic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the JustifWebDisciplina class.
''' </summary>
<Serializable()> _
Public Class JustifWebDisciplinaCollection
    Inherits ActiveList(Of JustifWebDisciplina, JustifWebDisciplinaCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>JustifWebDisciplinaCollection</returns>
    Public Function Filter() As JustifWebDisciplinaCollection
        ' Removes from this collection, in place, each item that fails an equality criterion in
        ' the inherited wheres list, then returns this same instance, so the caller's list is
        ' changed as well.
        Dim i As Integer

        ' Walking from the last index down keeps unvisited indexes valid when Remove shifts later
        ' items left. With Count = 3, removing index 2 leaves items 0 and 1 where they were.
        For i = Me.Count - 1 To 0 Step -1

            Dim item As JustifWebDisciplina
            item = Me(i)

            Dim w As SubSonic.Where

            ' The criteria are combined with AND: an item stays only if it passes every one. An
            ' empty wheres list keeps all items.
            For Each w In Me.wheres

                Dim remove As Boolean = False
                Dim iValue As Object

                ' The criterion's column name is looked up as a public property name of the
                ' record, and the lookup ignores case. It may therefore be spelled like the
                ' property (Id_Justificacao) or like the database column (ID_Justificacao).
                Dim propInf As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If (propInf.CanRead) Then
                    ' The value comes from the in-memory object, so edits not yet saved take part
                    ' in the comparison.
                    iValue = propInf.GetValue(item, Nothing)
                    ' Only Comparison.Equals is evaluated; a criterion with any other comparison
                    ' leaves the item in place.
                    Select Case w.Comparison

                        Case Comparison.Equals
                            ' Object.Equals needs matching runtime types as well as values. A
                            ' boxed Integer 5 is not equal to a boxed Long 5 or the string "5", so
                            ' ParameterValue must have the property's type.
                            If (Not Object.Equals(iValue, w.ParameterValue)) Then
                                remove = True
                            End If
                    End Select
                End If

                If remove Then
                    Me.Remove(item)
                    ' Once the item is removed, the remaining criteria are not checked, so a
                    ' second criterion cannot act on an item that is already gone.
                    Exit For
                End If

            Next

        Next

        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the JustifWebDisciplinas table.
''' </summary>
<Serializable()> _
Public Class JustifWebDisciplina
    Inherits ActiveRecord(Of JustifWebDisciplina)

#Region " .ctors and Default Settings "

    ''' <summary>
    ''' Starts an unsaved row with the defaults from SetDefaults and marks it new, so Save inserts
    ''' it.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        InitSetDefaults()
        Me.MarkNew()
    End Sub

    ''' <summary>
    ''' With False, no defaults are applied at all, not even those that the parameterless
    ''' constructor sets. With True, ForceDefaults supplies them. Either way the record is marked
    ''' new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        Me.MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by its primary key, ID_Justificacao. Defaults are set before the load,
    ''' and unlike the parameterless constructor this one does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any column; columnName takes the database spelling, as held in the Columns
    ''' structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared, although it is called through Me; its only job is to make sure the table schema
    ''' exists.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region " Schema and Query Accessor  "

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Building the schema here lets shared helpers such as CreateQuery and the typed
            ' column accessors work before any record has been constructed.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' The schema is built once per type; later calls do nothing while IsSchemaInitialized
        ' holds.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("JustifWebDisciplinas", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarId_Justificacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The database spelling ID_Justificacao differs in case from the property
            ' Id_Justificacao. Generated SQL uses this spelling.
            colvarId_Justificacao.ColumnName = "ID_Justificacao"
            colvarId_Justificacao.DataType = DbType.Int32
            colvarId_Justificacao.MaxLength = 0
            ' Because the primary key does not auto-increment, the caller must supply the key
            ' value, as Insert does.
            colvarId_Justificacao.AutoIncrement = False
            colvarId_Justificacao.IsNullable = False
            colvarId_Justificacao.IsPrimaryKey = True
            colvarId_Justificacao.IsForeignKey = False
            colvarId_Justificacao.IsReadOnly = False
            ' The order of these Add calls fixes column positions. ID_Justificacao is added first,
            ' so it is Columns(0), which Id_JustificacaoColumn relies on.
            schema.Columns.Add(colvarId_Justificacao)

            Dim colvarDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDisciplina.ColumnName = "Disciplina"
            ' AnsiString is the non-Unicode text type, so Disciplina holds up to 50 single-byte
            ' characters. Ano and Turma below use String, the Unicode type.
            colvarDisciplina.DataType = DbType.AnsiString
            colvarDisciplina.MaxLength = 50
            colvarDisciplina.AutoIncrement = False
            colvarDisciplina.IsNullable = True
            colvarDisciplina.IsPrimaryKey = False
            colvarDisciplina.IsForeignKey = False
            colvarDisciplina.IsReadOnly = False
            schema.Columns.Add(colvarDisciplina)

            Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.String
            colvarAno.MaxLength = 10
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            schema.Columns.Add(colvarAno)

            Dim colvarTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTurma.ColumnName = "Turma"
            colvarTurma.DataType = DbType.String
            colvarTurma.MaxLength = 10
            colvarTurma.AutoIncrement = False
            colvarTurma.IsNullable = True
            colvarTurma.IsPrimaryKey = False
            colvarTurma.IsForeignKey = False
            colvarTurma.IsReadOnly = False
            schema.Columns.Add(colvarTurma)

            Dim colvarHoras As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarHoras.ColumnName = "Horas"
            ' Horas is stored as text, not as a number, so any arithmetic on it needs a conversion
            ' by the caller.
            colvarHoras.DataType = DbType.AnsiString
            colvarHoras.MaxLength = 50
            colvarHoras.AutoIncrement = False
            colvarHoras.IsNullable = True
            colvarHoras.IsPrimaryKey = False
            colvarHoras.IsForeignKey = False
            colvarHoras.IsReadOnly = False
            schema.Columns.Add(colvarHoras)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' The four audit columns below are nullable; their properties read null as 1 January
            ' 1900.
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 100
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 100
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 100
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schema.Columns.Add(colvarDeletedBy)

            ' BaseSchema is set before registration, so from here on the Schema property returns
            ' it without rebuilding.
            BaseSchema = schema
            ' Add this table to the database
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("JustifWebDisciplinas", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a query bound to this table; going through Schema first makes sure the schema is
    ''' built.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region " Props "

    <XmlAttribute("Id_Justificacao")> _
    Public Property Id_Justificacao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id_Justificacao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id_Justificacao, value)
        End Set
    End Property

    <XmlAttribute("Disciplina")> _
    Public Property Disciplina() As String
        Get
            Return GetColumnValue(Of String)(Columns.Disciplina)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Disciplina, value)
        End Set
    End Property

    <XmlAttribute("Ano")> _
    Public Property Ano() As String
        Get
            Return GetColumnValue(Of String)(Columns.Ano)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property

    <XmlAttribute("Turma")> _
    Public Property Turma() As String
        Get
            Return GetColumnValue(Of String)(Columns.Turma)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Turma, value)
        End Set
    End Property

    <XmlAttribute("Horas")> _
    Public Property Horas() As String
        Get
            Return GetColumnValue(Of String)(Columns.Horas)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Horas, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null column reads as 1 January 1900, so a stored 1900-01-01 and a null look the
            ' same here; CreatedOnHasValue tells them apart.
            Dim valueTest As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If Not valueTest.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return valueTest.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            ' The setter always stores a non-null date; to clear the column, set CreatedOnHasValue
            ' to False.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Excluded from XML so that serialization carries only the CreatedOn attribute itself.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim valueTest As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            ' False clears the column to null. True only fills a null column with 1900-01-01 and
            ' leaves an existing date unchanged.
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not valueTest.HasValue Then
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Null reads as 1 January 1900, as for CreatedOn; ModifiedOnHasValue distinguishes the
            ' two.
            Dim valueTest As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If Not valueTest.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return valueTest.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Same rules as CreatedOnHasValue: False clears the column, and True fills only a null
            ' column with 1900-01-01.
            Dim valueTest As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not valueTest.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            ' Null reads as 1 January 1900; check DeletedOnHasValue before treating the result as
            ' a real deletion date.
            Dim valueTest As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
            If Not valueTest.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return valueTest.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Date?)(Columns.DeletedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim valueTest As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not valueTest.HasValue Then
                SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Creates and saves a new row from the arguments. The key must be supplied because
    ''' ID_Justificacao does not auto-increment.
    ''' </summary>
    Public Shared Sub Insert(ByVal varId_Justificacao As Integer, ByVal varDisciplina As String, ByVal varAno As String, ByVal varTurma As String, ByVal varHoras As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New JustifWebDisciplina()

        item.Id_Justificacao = varId_Justificacao

        item.Disciplina = varDisciplina

        item.Ano = varAno

        item.Turma = varTurma

        item.Horas = varHoras

        ' The date parameters are not nullable, so Insert always writes a date to CreatedOn,
        ' ModifiedOn and DeletedOn. To leave one null, build the record and set its HasValue
        ' property to False.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy


        ' Inside a web request, the save is attributed to the web user's name; otherwise to the
        ' current thread principal's name.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


    ''' <summary>
    ''' Writes the arguments over the row whose key is varId_Justificacao, without loading that row
    ''' first.
    ''' </summary>
    Public Shared Sub Update(ByVal varId_Justificacao As Integer, ByVal varDisciplina As String, ByVal varAno As String, ByVal varTurma As String, ByVal varHoras As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New JustifWebDisciplina()

        item.Id_Justificacao = varId_Justificacao

        item.Disciplina = varDisciplina

        item.Ano = varAno

        item.Turma = varTurma

        item.Horas = varHoras

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy


        ' Clearing IsNew after construction makes Save treat the record as an existing row
        ' identified by the key set above, instead of inserting it.
        item.IsNew = False
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region " Typed Columns "

    Public Shared ReadOnly Property Id_JustificacaoColumn() As TableSchema.TableColumn
        Get
            ' Each accessor returns the column at the position where GetTableSchema added it.
            ' Reordering those Add calls changes what every accessor returns.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property DisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property HorasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' CreatedOn is the sixth column added, so it sits at index 5.
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

#End Region

#Region " Columns Struct "

    ''' <summary>
    ''' Holds the database spellings of the column names, which property accessors, LoadByParam
    ''' callers and filter criteria can use.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance variable, and this field
        ''' meets that rule.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' The value keeps the database casing, "ID_Justificacao", rather than the property's
        ''' casing.
        ''' </summary>
        Public Shared Id_Justificacao As String = "ID_Justificacao"
        Public Shared Disciplina As String = "Disciplina"
        Public Shared Ano As String = "Ano"
        Public Shared Turma As String = "Turma"
        Public Shared Horas As String = "Horas"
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
