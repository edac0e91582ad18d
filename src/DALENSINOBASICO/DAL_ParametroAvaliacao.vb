' Maps the C_ParametroAvaliacao table of the SubSonicProviderEnsinoBasico provider to an
' ActiveRecord class, and adds an in-memory filter to a typed list of another record type. The
' record class builds its table schema once, on first use, and registers it with the provider. The
' constructors, the typed column accessors and CreateQuery all go through that schema. Each
' property reads and writes its column through GetColumnValue and SetColumnValue, keyed by the
' names in the Columns structure, so those names, the schema's column names and the positional
' column indices must stay in step. The shared Insert and Update methods fill a fresh record from
' their arguments and save it under the current user's name.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Common
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Linq

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Strongly-typed collection for the ParametroAvaliacaoAnoEscolar class.
''' </summary>
<Serializable()> _
Public Class ParametroAvaliacaoAnoEscolarCollection
    Inherits ActiveList(Of ParametroAvaliacaoAnoEscolar, ParametroAvaliacaoAnoEscolarCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>ParametroAvaliacaoAnoEscolarCollection</returns>
    Public Function Filter() As ParametroAvaliacaoAnoEscolarCollection
        ' Walks from the last index down to 0, so removing the item at i only shifts items that
        ' were already visited. A forward loop would skip the element that slides into the freed
        ' slot. An item survives only if it passes every clause in wheres, because the first
        ' failing clause removes it.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ParametroAvaliacaoAnoEscolar = Me(i)
            ' With no where clauses this loop does nothing and every item is kept.
            For Each whereItem As Where In Me.wheres
                ' Reset for each clause; only a failing clause sets it.
                Dim removeItem As Boolean = False
                ' The clause's ColumnName is looked up as a property name on the item by
                ' reflection. This lookup ignores case, so the name must match the property's
                ' spelling apart from case, which can differ from the database column's.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                ' Write-only properties are skipped, which leaves the item in place for this
                ' clause.
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Only Comparison.Equals is evaluated. A clause with any other comparison
                    ' never removes an item, so it has no effect on the result.
                    Select Case whereItem.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares the boxed values, so the types must match as
                            ' well as the values. For example, an Integer property holding 5 does
                            ' not equal a Long 5 or the string "5", and that item is removed. A
                            ' Nothing property value equals only a Nothing parameter value.
                            If Not Object.Equals(val, whereItem.ParameterValue) Then
                                removeItem = True
                            End If

                    End Select
                End If
                ' Exit For stops checking the remaining clauses for an item that is already gone.
                If removeItem Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' Returns the same instance that was filtered, not a copy, so every holder of this
        ' collection sees the removals.
        Return Me
    End Function

End Class
''' <summary>
''' This is an ActiveRecord class which wraps the C_ParametroAvaliacao table.
''' </summary>
<Serializable()> _
Public Class ParametroAvaliacao
    Inherits ActiveRecord(Of ParametroAvaliacao)
    ''' <summary>
    ''' Constructor for a new, unsaved row. It ensures the schema first, then applies the code-side
    ''' defaults. MarkNew flags the record so that a later Save inserts it rather than updating a
    ''' row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' Variant for a new row that skips SetDefaults. When useDatabaseDefaults is True,
    ''' ForceDefaults is applied instead; when False, the columns get neither kind of default. The
    ''' record is marked new in both cases.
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
    ''' Loads an existing row by its primary key value. Unlike the parameterless constructor, it
    ''' does not mark the record new.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the record by matching columnName against columnValue. The name should be one of the
    ''' Columns structure values, which are the database column names.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, so the schema exists before any column is read or
    ''' written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first access, so shared members such as CreateQuery and the typed
    ''' column properties work before any record has been constructed.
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
        ' IsSchemaInitialized guards the build, so the column list is created and registered with
        ' the provider once, however many records are constructed.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As New TableSchema.Table("C_ParametroAvaliacao", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns
            Dim colvarPkParametroAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarPkParametroAvaliacao.ColumnName = "PK_ParametroAvaliacao"
            colvarPkParametroAvaliacao.DataType = DbType.Int32
            colvarPkParametroAvaliacao.MaxLength = 0
            ' The key is auto-increment and not nullable. Insert never assigns it, so the value
            ' comes from the database on save.
            colvarPkParametroAvaliacao.AutoIncrement = True
            colvarPkParametroAvaliacao.IsNullable = False
            colvarPkParametroAvaliacao.IsPrimaryKey = True
            colvarPkParametroAvaliacao.IsForeignKey = False
            colvarPkParametroAvaliacao.IsReadOnly = False
            tblSchema.Columns.Add(colvarPkParametroAvaliacao)

            ' This column and every later one are nullable. Their Integer and DateTime properties
            ' expose NULL through a separate HasValue companion.
            Dim colvarFkCurso As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkCurso.ColumnName = "FK_Curso"
            colvarFkCurso.DataType = DbType.Int32
            colvarFkCurso.MaxLength = 0
            colvarFkCurso.AutoIncrement = False
            colvarFkCurso.IsNullable = True
            colvarFkCurso.IsPrimaryKey = False
            colvarFkCurso.IsForeignKey = False
            colvarFkCurso.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkCurso)

            Dim colvarFkDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkDisciplina.ColumnName = "FK_Disciplina"
            colvarFkDisciplina.DataType = DbType.Int32
            colvarFkDisciplina.MaxLength = 0
            colvarFkDisciplina.AutoIncrement = False
            colvarFkDisciplina.IsNullable = True
            colvarFkDisciplina.IsPrimaryKey = False
            colvarFkDisciplina.IsForeignKey = False
            colvarFkDisciplina.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkDisciplina)

            Dim colvarFkGrupoOpcaoDisciplinar As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkGrupoOpcaoDisciplinar.ColumnName = "FK_GrupoOpcaoDisciplinar"
            colvarFkGrupoOpcaoDisciplinar.DataType = DbType.Int32
            colvarFkGrupoOpcaoDisciplinar.MaxLength = 0
            colvarFkGrupoOpcaoDisciplinar.AutoIncrement = False
            colvarFkGrupoOpcaoDisciplinar.IsNullable = True
            colvarFkGrupoOpcaoDisciplinar.IsPrimaryKey = False
            colvarFkGrupoOpcaoDisciplinar.IsForeignKey = False
            colvarFkGrupoOpcaoDisciplinar.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkGrupoOpcaoDisciplinar)

            Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = True
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False
            tblSchema.Columns.Add(colvarAnoLectivo)

            Dim colvarParametro As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarParametro.ColumnName = "Parametro"
            ' Parametro is a variable-length ANSI string of up to 8000 characters. TipoParametro
            ' below allows 50, and CreatedBy, ModifiedBy and DeletedBy allow 250.
            colvarParametro.DataType = DbType.AnsiString
            colvarParametro.MaxLength = 8000
            colvarParametro.AutoIncrement = False
            colvarParametro.IsNullable = True
            colvarParametro.IsPrimaryKey = False
            colvarParametro.IsForeignKey = False
            colvarParametro.IsReadOnly = False
            tblSchema.Columns.Add(colvarParametro)

            Dim colvarTipoParametro As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarTipoParametro.ColumnName = "TipoParametro"
            colvarTipoParametro.DataType = DbType.AnsiString
            colvarTipoParametro.MaxLength = 50
            colvarTipoParametro.AutoIncrement = False
            colvarTipoParametro.IsNullable = True
            colvarTipoParametro.IsPrimaryKey = False
            colvarTipoParametro.IsForeignKey = False
            colvarTipoParametro.IsReadOnly = False
            tblSchema.Columns.Add(colvarTipoParametro)

            Dim colvarOrdem As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarOrdem.ColumnName = "Ordem"
            colvarOrdem.DataType = DbType.Int32
            colvarOrdem.MaxLength = 0
            colvarOrdem.AutoIncrement = False
            colvarOrdem.IsNullable = True
            colvarOrdem.IsPrimaryKey = False
            colvarOrdem.IsForeignKey = False
            colvarOrdem.IsReadOnly = False
            tblSchema.Columns.Add(colvarOrdem)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarDeletedBy)

            Dim colvarAppItem As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarAppItem.ColumnName = "AppItem"
            colvarAppItem.DataType = DbType.Int32
            colvarAppItem.MaxLength = 0
            colvarAppItem.AutoIncrement = False
            colvarAppItem.IsNullable = True
            colvarAppItem.IsPrimaryKey = False
            colvarAppItem.IsForeignKey = False
            colvarAppItem.IsReadOnly = False
            tblSchema.Columns.Add(colvarAppItem)

            ' Once BaseSchema is assigned, the Schema property stops calling SetSQLProps.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_ParametroAvaliacao", tblSchema)
        End If
    End Sub

    ''' <summary>
    ''' Starts a query over this table using the lazily built schema, so it can be called without an
    ''' instance.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#Region "Props"

    ''' <summary>
    ''' Serialized as an XML attribute like the other column properties. The key has no HasValue
    ''' companion because its column is not nullable.
    ''' </summary>
    <XmlAttribute("Pk_ParametroAvaliacao")> _
    Public Property Pk_ParametroAvaliacao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ParametroAvaliacao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ParametroAvaliacao, value)
        End Set
    End Property

    ''' <summary>
    ''' Reads the column as a nullable Integer and returns 0 for NULL, so a stored 0 and a NULL look
    ''' the same here; Fk_CursoHasValue tells them apart. The setter always stores a non-null value,
    ''' so writing NULL goes through Fk_CursoHasValue = False. Each nullable Integer property below
    ''' follows this same pattern.
    ''' </summary>
    <XmlAttribute("Fk_Curso")> _
    Public Property Fk_Curso() As Integer
        Get
            Dim varFk_Curso As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Curso)
            If varFk_Curso Is Nothing Then
                Return 0
            Else
                Return varFk_Curso
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Curso, value)
        End Set
    End Property
    ''' <summary>
    ''' Marked XmlIgnore, so only the plain property is serialized. A NULL column therefore comes
    ''' back from an XML round trip as 0 rather than NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_CursoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Curso) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False clears the column to NULL. Setting True fills in 0 only when the
            ' column is NULL and leaves an existing value alone. Example: with FK_Curso NULL,
            ' setting True stores 0, so Fk_Curso still reads 0 but Fk_CursoHasValue now reads
            ' True; with FK_Curso at 7, setting True keeps 7.
            Dim varFk_Curso As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Curso)
            If value = False Then
                SetColumnValue(Columns.Fk_Curso, Nothing)
            ElseIf value = True AndAlso varFk_Curso Is Nothing Then
                SetColumnValue(Columns.Fk_Curso, 0)
            Else
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Disciplina")> _
    Public Property Fk_Disciplina() As Integer
        Get
            Dim varFk_Disciplina As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Disciplina)
            If varFk_Disciplina Is Nothing Then
                Return 0
            Else
                Return varFk_Disciplina
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Disciplina, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_DisciplinaHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Disciplina) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varFk_Disciplina As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Disciplina)
            If value = False Then
                SetColumnValue(Columns.Fk_Disciplina, Nothing)
            ElseIf value = True AndAlso varFk_Disciplina Is Nothing Then
                SetColumnValue(Columns.Fk_Disciplina, 0)
            Else
            End If
        End Set
    End Property

    <XmlAttribute("Fk_GrupoOpcaoDisciplinar")> _
    Public Property Fk_GrupoOpcaoDisciplinar() As Integer
        Get
            Dim varFk_GrupoOpcaoDisciplinar As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_GrupoOpcaoDisciplinar)
            If varFk_GrupoOpcaoDisciplinar Is Nothing Then
                Return 0
            Else
                Return varFk_GrupoOpcaoDisciplinar
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_GrupoOpcaoDisciplinarHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_GrupoOpcaoDisciplinar) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varFk_GrupoOpcaoDisciplinar As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_GrupoOpcaoDisciplinar)
            If value = False Then
                SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, Nothing)
            ElseIf value = True AndAlso varFk_GrupoOpcaoDisciplinar Is Nothing Then
                SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, 0)
            Else
            End If
        End Set
    End Property

    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As Integer
        Get
            Dim varAnoLectivo As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
            If varAnoLectivo Is Nothing Then
                Return 0
            Else
                Return varAnoLectivo
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property AnoLectivoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.AnoLectivo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varAnoLectivo As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
            If value = False Then
                SetColumnValue(Columns.AnoLectivo, Nothing)
            ElseIf value = True AndAlso varAnoLectivo Is Nothing Then
                SetColumnValue(Columns.AnoLectivo, 0)
            Else
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns have no HasValue companion. The getter passes the stored value through
    ''' without substituting a default, unlike the Integer and DateTime properties.
    ''' </summary>
    <XmlAttribute("Parametro")> _
    Public Property Parametro() As String
        Get
            Return GetColumnValue(Of String)(Columns.Parametro)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Parametro, value)
        End Set
    End Property

    <XmlAttribute("TipoParametro")> _
    Public Property TipoParametro() As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoParametro)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TipoParametro, value)
        End Set
    End Property

    <XmlAttribute("Ordem")> _
    Public Property Ordem() As Integer
        Get
            Dim varOrdem As Integer? = GetColumnValue(Of Integer?)(Columns.Ordem)
            If varOrdem Is Nothing Then
                Return 0
            Else
                Return varOrdem
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ordem, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property OrdemHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Ordem) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varOrdem As Integer? = GetColumnValue(Of Integer?)(Columns.Ordem)
            If value = False Then
                SetColumnValue(Columns.Ordem, Nothing)
            ElseIf value = True AndAlso varOrdem Is Nothing Then
                SetColumnValue(Columns.Ordem, 0)
            Else
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 1 January 1900, so a real row dated 1900-01-01 cannot be told apart here; use
    ''' CreatedOnHasValue for that. ModifiedOn and DeletedOn follow the same rule.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim varCreatedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If varCreatedOn Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return varCreatedOn
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' True on a NULL column stores the same 1900-01-01 value that the getter returns for
            ' NULL. The visible date does not change; only HasValue does.
            Dim varCreatedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If value = False Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value = True AndAlso varCreatedOn Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            Else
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
            Dim varModifiedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If varModifiedOn Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return varModifiedOn
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varModifiedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If value = False Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value = True AndAlso varModifiedOn Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            Else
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

    ''' <summary>
    ''' DeletedOn and DeletedBy are ordinary columns here. Nothing in this class sets them
    ''' automatically or excludes rows because of them.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim varDeletedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If varDeletedOn Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return varDeletedOn
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varDeletedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If value = False Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value = True AndAlso varDeletedOn Is Nothing Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            Else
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

    <XmlAttribute("AppItem")> _
    Public Property AppItem() As Integer
        Get
            Dim varAppItem As Integer? = GetColumnValue(Of Integer?)(Columns.AppItem)
            If varAppItem Is Nothing Then
                Return 0
            Else
                Return varAppItem
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AppItem, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property AppItemHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.AppItem) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim varAppItem As Integer? = GetColumnValue(Of Integer?)(Columns.AppItem)
            If value = False Then
                SetColumnValue(Columns.AppItem, Nothing)
            ElseIf value = True AndAlso varAppItem Is Nothing Then
                SetColumnValue(Columns.AppItem, 0)
            Else
            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Inserts a record, can be used with the Object Query Builder
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Curso As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_GrupoOpcaoDisciplinar As Integer, ByVal varAnoLectivo As Integer, ByVal varParametro As String, ByVal varTipoParametro As String, ByVal varOrdem As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varAppItem As Integer)
        ' Starts from the parameterless constructor, so the record has code defaults and is marked
        ' new. Save therefore inserts, and the key comes from the database.
        Dim item As New ParametroAvaliacao()

        ' Every nullable Integer and DateTime column receives a concrete value, because these
        ' parameters are not nullable. Passing 0 stores 0 and passing 1900-01-01 stores that date,
        ' never NULL. To keep a column NULL, build a record directly and use its HasValue
        ' properties.
        item.Fk_Curso = varFk_Curso

        item.Fk_Disciplina = varFk_Disciplina

        item.Fk_GrupoOpcaoDisciplinar = varFk_GrupoOpcaoDisciplinar

        item.AnoLectivo = varAnoLectivo

        item.Parametro = varParametro

        item.TipoParametro = varTipoParametro

        item.Ordem = varOrdem

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        item.AppItem = varAppItem

        ' Outside a web request HttpContext.Current is Nothing, so the name falls back to the
        ' current thread's principal. The chosen name is passed to Save as the acting user.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Query Builder
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ParametroAvaliacao As Integer, ByVal varFk_Curso As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_GrupoOpcaoDisciplinar As Integer, ByVal varAnoLectivo As Integer, ByVal varParametro As String, ByVal varTipoParametro As String, ByVal varOrdem As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varAppItem As Integer)
        ' Builds a fresh record instead of loading the existing row, so nothing is read from the
        ' database first. All fourteen non-key columns are assigned from the arguments, and
        ' omitted values are not preserved.
        Dim item As New ParametroAvaliacao()

        ' The key chosen here identifies which row the save targets.
        item.Pk_ParametroAvaliacao = varPk_ParametroAvaliacao

        item.Fk_Curso = varFk_Curso

        item.Fk_Disciplina = varFk_Disciplina

        item.Fk_GrupoOpcaoDisciplinar = varFk_GrupoOpcaoDisciplinar

        item.AnoLectivo = varAnoLectivo

        item.Parametro = varParametro

        item.TipoParametro = varTipoParametro

        item.Ordem = varOrdem

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        item.AppItem = varAppItem

        ' The constructor marked the record new. Clearing IsNew makes Save update the row with
        ' this key instead of inserting another row.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#Region "Typed Columns"

    ''' <summary>
    ''' These positions match the order of Columns.Add in GetTableSchema. Reading Schema here builds
    ''' it on first use.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ParametroAvaliacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_CursoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_GrupoOpcaoDisciplinarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ParametroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property TipoParametroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    ''' <summary>
    ''' AppItem is the last column added, hence index 14. A column appended after it would take
    ''' index 15.
    ''' </summary>
    Public Shared ReadOnly Property AppItemColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Column names as stored in the table and schema. The properties pass these strings to
    ''' GetColumnValue and SetColumnValue, so each must equal the ColumnName set in GetTableSchema,
    ''' including its case, such as PK_ here against the Pk_ property name.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance field or event. This field
        ''' meets that rule, since every other member is Shared.
        ''' </summary>
        Dim x As Integer

        Public Shared Pk_ParametroAvaliacao As String = "PK_ParametroAvaliacao"

        Public Shared Fk_Curso As String = "FK_Curso"

        Public Shared Fk_Disciplina As String = "FK_Disciplina"

        Public Shared Fk_GrupoOpcaoDisciplinar As String = "FK_GrupoOpcaoDisciplinar"

        Public Shared AnoLectivo As String = "AnoLectivo"

        Public Shared Parametro As String = "Parametro"

        Public Shared TipoParametro As String = "TipoParametro"

        Public Shared Ordem As String = "Ordem"

        Public Shared CreatedOn As String = "CreatedOn"

        Public Shared CreatedBy As String = "CreatedBy"

        Public Shared ModifiedOn As String = "ModifiedOn"

        Public Shared ModifiedBy As String = "ModifiedBy"

        Public Shared DeletedOn As String = "DeletedOn"

        Public Shared DeletedBy As String = "DeletedBy"

        Public Shared AppItem As String = "AppItem"

    End Structure

#End Region
End Class
End Namespace
