' Maps rows of the D_RegistoExames table, reached through the SubSonicProviderEnsinoBasico data
' provider, to RegistoExame records and to lists of them. RegistoExame builds its table schema
' once, on first use, and registers it with the provider. The typed column accessors then read
' that schema by position, while the property getters and setters read and write column values by
' the names held in Columns. Nullable columns appear as plain values, each with a paired HasValue
' flag. Insert and Update fill a fresh record in one call and save it under the current user's
' name. RegistoExameCollection adds an in-memory equality filter over the items it has already
' loaded.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Web.Security
Imports System.Threading
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Strongly-typed collection for the RegistoExame class.
''' </summary>
<Serializable()> _
Public Class RegistoExameCollection
    Inherits ActiveList(Of RegistoExame, RegistoExameCollection)

    Public Sub New()
    End Sub
    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>RegistoExameCollection</returns>
    Public Function Filter() As RegistoExameCollection
        ' Walks backward by index so that removing the current item never shifts the positions
        ' still to be visited. A forward walk would skip the element that slides into the removed
        ' slot.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As RegistoExame = Me(i)
            ' Each where is a separate test, and an item is dropped on the first one it fails, so
            ' the wheres combine as AND. With no wheres nothing is removed and the list comes back
            ' unchanged.
            For Each Wh As Where In Me.wheres
                Dim Match As Boolean = False
                ' The where's column name is looked up as a property name, and the lookup
                ' ignores case. It may be spelled as the property (Fk_Escola) or as the
                ' database column (FK_Escola).
                Dim property_Info As System.Reflection.PropertyInfo = item.GetType.GetProperty(Wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If property_Info.CanRead Then
                    Dim val As Object = property_Info.GetValue(item, Nothing)
                    ' Only Equals comparisons are tested here. A where with any other comparison
                    ' leaves Match False, so it never removes an item.
                    Select Case Wh.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares the boxed values by type and by value, so the
                            ' parameter must have the property's own type. Integer 5 keeps an item
                            ' whose Fk_Escola is 5, but Long 5 or the string "5" does not, and
                            ' that item is removed. Because the nullable getters turn a database
                            ' null into 0, False or 1 January 1900, a where on 0 also keeps rows
                            ' whose column is null.
                            If Not (Object.Equals(val, Wh.ParameterValue)) Then
                                Match = True
                            End If
                    End Select
                End If
                If Match Then
                    ' Remove takes the item out of this same list, so Filter changes the
                    ' collection in place and returns the same reference it was called on.
                    Me.Remove(item)
                    ' Leaves the inner loop at once, because the item is gone and later wheres
                    ' have nothing left to test.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function


End Class

''' <summary>
''' An ActiveRecord class which wraps the D_RegistoExames table.
''' </summary>
<Serializable()> _
Public Class RegistoExame
    Inherits ActiveRecord(Of RegistoExame)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds or reuses the schema before anything touches column values, then applies the defaults
    ''' and marks the record as new.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With useDatabaseDefaults False, no defaults are applied at all, unlike the parameterless
    ''' constructor. With True, ForceDefaults is used in place of SetDefaults.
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
    ''' Loads an existing row by its primary key into a record whose schema and defaults are already
    ''' in place. Unlike the first two constructors, it does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching a single column instead of the key. The columnName passed in is a column
    ''' name, such as the strings held in Columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first. After the first call it does no work, because
    ''' GetTableSchema returns at once once the schema is initialised.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Lazy accessor used by the typed column properties and by CreateQuery, so either can be
    ''' called before any record has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then SetSQLProps()
            Return BaseSchema
        End Get
    End Property


    Private Shared Sub GetTableSchema()
        ' Runs its body only while IsSchemaInitialized is False. The column list is therefore
        ' built once per type, and later calls reuse BaseSchema.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As New TableSchema.Table("D_RegistoExames", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns

            Dim colvarPk_RegistoExames2_3Ciclo As New TableSchema.TableColumn(tblSchema)
            colvarPk_RegistoExames2_3Ciclo.ColumnName = "PK_RegistoExames2_3Ciclo"
            colvarPk_RegistoExames2_3Ciclo.DataType = DbType.Int32
            colvarPk_RegistoExames2_3Ciclo.MaxLength = 0
            ' The key is generated by the database, which is why Insert leaves it unset and only
            ' Update takes it as a parameter.
            colvarPk_RegistoExames2_3Ciclo.AutoIncrement = True
            colvarPk_RegistoExames2_3Ciclo.IsNullable = False
            colvarPk_RegistoExames2_3Ciclo.IsPrimaryKey = True
            colvarPk_RegistoExames2_3Ciclo.IsForeignKey = False
            colvarPk_RegistoExames2_3Ciclo.IsReadOnly = False
            ' Columns are added in a fixed order, and the typed column accessors below fetch them
            ' by position, 0 to 13. Inserting, removing or reordering an Add here shifts every
            ' accessor that comes after it.
            tblSchema.Columns.Add(colvarPk_RegistoExames2_3Ciclo)

            Dim colvarFk_Escola As New TableSchema.TableColumn(tblSchema)
            colvarFk_Escola.ColumnName = "FK_Escola"
            colvarFk_Escola.DataType = DbType.Int32
            colvarFk_Escola.MaxLength = 0
            colvarFk_Escola.AutoIncrement = False
            ' Every column except the key is nullable, and each matching value property exposes
            ' this through a HasValue partner.
            colvarFk_Escola.IsNullable = True
            colvarFk_Escola.IsPrimaryKey = False
            colvarFk_Escola.IsForeignKey = False
            colvarFk_Escola.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_Escola)

            Dim colvarAnoLectivo As New TableSchema.TableColumn(tblSchema)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = True
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False
            tblSchema.Columns.Add(colvarAnoLectivo)

            Dim colvarFk_NivelEnsino As New TableSchema.TableColumn(tblSchema)
            colvarFk_NivelEnsino.ColumnName = "FK_NivelEnsino"
            colvarFk_NivelEnsino.DataType = DbType.Int32
            colvarFk_NivelEnsino.MaxLength = 0
            colvarFk_NivelEnsino.AutoIncrement = False
            colvarFk_NivelEnsino.IsNullable = True
            colvarFk_NivelEnsino.IsPrimaryKey = False
            colvarFk_NivelEnsino.IsForeignKey = False
            colvarFk_NivelEnsino.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_NivelEnsino)

            Dim colvarFk_Disciplina As New TableSchema.TableColumn(tblSchema)
            colvarFk_Disciplina.ColumnName = "FK_Disciplina"
            colvarFk_Disciplina.DataType = DbType.Int32
            colvarFk_Disciplina.MaxLength = 0
            colvarFk_Disciplina.AutoIncrement = False
            colvarFk_Disciplina.IsNullable = True
            colvarFk_Disciplina.IsPrimaryKey = False
            colvarFk_Disciplina.IsForeignKey = False
            colvarFk_Disciplina.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_Disciplina)

            Dim colvarAlunoExterno As New TableSchema.TableColumn(tblSchema)
            colvarAlunoExterno.ColumnName = "AlunoExterno"
            colvarAlunoExterno.DataType = DbType.Boolean
            colvarAlunoExterno.MaxLength = 0
            colvarAlunoExterno.AutoIncrement = False
            colvarAlunoExterno.IsNullable = True
            colvarAlunoExterno.IsPrimaryKey = False
            colvarAlunoExterno.IsForeignKey = False
            colvarAlunoExterno.IsReadOnly = False
            tblSchema.Columns.Add(colvarAlunoExterno)

            Dim colvarFk_Aluno As New TableSchema.TableColumn(tblSchema)
            colvarFk_Aluno.ColumnName = "FK_Aluno"
            colvarFk_Aluno.DataType = DbType.Int32
            colvarFk_Aluno.MaxLength = 0
            colvarFk_Aluno.AutoIncrement = False
            colvarFk_Aluno.IsNullable = True
            colvarFk_Aluno.IsPrimaryKey = False
            colvarFk_Aluno.IsForeignKey = False
            colvarFk_Aluno.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_Aluno)

            Dim colvarNotaExame1Fase As New TableSchema.TableColumn(tblSchema)
            colvarNotaExame1Fase.ColumnName = "NotaExame1Fase"
            colvarNotaExame1Fase.DataType = DbType.Int32
            colvarNotaExame1Fase.MaxLength = 0
            colvarNotaExame1Fase.AutoIncrement = False
            colvarNotaExame1Fase.IsNullable = True
            colvarNotaExame1Fase.IsPrimaryKey = False
            colvarNotaExame1Fase.IsForeignKey = False
            colvarNotaExame1Fase.IsReadOnly = False
            tblSchema.Columns.Add(colvarNotaExame1Fase)

            Dim colvarDataExame As New TableSchema.TableColumn(tblSchema)
            colvarDataExame.ColumnName = "DataExame"
            colvarDataExame.DataType = DbType.DateTime
            colvarDataExame.MaxLength = 0
            colvarDataExame.AutoIncrement = False
            colvarDataExame.IsNullable = True
            colvarDataExame.IsPrimaryKey = False
            colvarDataExame.IsForeignKey = False
            colvarDataExame.IsReadOnly = False
            tblSchema.Columns.Add(colvarDataExame)

            Dim colvarCreatedOn As New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' CreatedBy and ModifiedBy are the only text columns. They are AnsiString, limited to
            ' 50 characters, while every other column has MaxLength 0.
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedBy)

            ' Added last, after the audit columns, so its typed accessor reads index 13 and not
            ' the position next to NotaExame1Fase.
            Dim colvarNotaExame2Fase As New TableSchema.TableColumn(tblSchema)
            colvarNotaExame2Fase.ColumnName = "NotaExame2Fase"
            colvarNotaExame2Fase.DataType = DbType.Int32
            colvarNotaExame2Fase.MaxLength = 0
            colvarNotaExame2Fase.AutoIncrement = False
            colvarNotaExame2Fase.IsNullable = True
            colvarNotaExame2Fase.IsPrimaryKey = False
            colvarNotaExame2Fase.IsForeignKey = False
            colvarNotaExame2Fase.IsReadOnly = False
            tblSchema.Columns.Add(colvarNotaExame2Fase)

            ' From here on, Schema returns this table and no longer needs to build it.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_RegistoExames", tblSchema)
        End If
    End Sub

    Public Shared Function CreateQuery() As Query
        ' Goes through Schema rather than BaseSchema, so the schema is built first if no record
        ' has been created yet.
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    <XmlAttribute("Pk_RegistoExames2_3Ciclo")> _
    Public Property Pk_RegistoExames2_3Ciclo() As Integer
        Get
            ' Read directly as Integer, because the key column is the only one declared not
            ' nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_RegistoExames2_3Ciclo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_RegistoExames2_3Ciclo, value)
        End Set
    End Property

    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            ' A null column reads as 0, so 0 alone is ambiguous. Check Fk_EscolaHasValue to tell a
            ' stored 0 from a missing value.
            Dim o As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            If o Is Nothing Then
                Return 0
            Else
                Return o.Value
            End If
        End Get
        Set(ByVal value As Integer)

            ' Always stores a value and never null. Clearing the column goes through
            ' Fk_EscolaHasValue instead.
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes null. Setting True writes 0 only when the column is currently
            ' null and leaves an existing value alone, so True on a column holding 7 keeps 7.
            Dim o As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            If Not value Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf value And o Is Nothing Then
                SetColumnValue(Columns.Fk_Escola, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As Integer
        Get
            ' Same null-to-0 mapping as Fk_Escola, so a null school year and a stored 0 look alike
            ' here.
            Dim o As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
            If o Is Nothing Then
                Return 0
            Else
                Return o.Value
            End If
        End Get
        Set(ByVal value As Integer)

            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoLectivoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Read before the branch so that True only fills a null and never overwrites an
            ' existing year.
            Dim o As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
            If Not value Then
                SetColumnValue(Columns.AnoLectivo, Nothing)
            ElseIf value And o Is Nothing Then
                SetColumnValue(Columns.AnoLectivo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_NivelEnsino")> _
    Public Property Fk_NivelEnsino() As Integer
        Get
            ' A null reads as 0, as with the other integer columns.
            Dim o As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino)
            If o Is Nothing Then
                Return 0
            Else
                Return o.Value
            End If
        End Get
        Set(ByVal value As Integer)

            SetColumnValue(Columns.Fk_NivelEnsino, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_NivelEnsinoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim o As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino)
            If Not value Then
                SetColumnValue(Columns.Fk_NivelEnsino, Nothing)
            ElseIf value And o Is Nothing Then
                SetColumnValue(Columns.Fk_NivelEnsino, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Disciplina")> _
    Public Property Fk_Disciplina() As Integer
        Get
            ' A null reads as 0. Fk_DisciplinaHasValue is the only way to see that the column is
            ' really empty.
            Dim o As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
            If o Is Nothing Then
                Return 0
            Else
                Return o.Value
            End If
        End Get
        Set(ByVal value As Integer)

            SetColumnValue(Columns.Fk_Disciplina, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_DisciplinaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim o As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
            If Not value Then
                SetColumnValue(Columns.Fk_Disciplina, Nothing)
            ElseIf value And o Is Nothing Then
                SetColumnValue(Columns.Fk_Disciplina, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AlunoExterno")> _
    Public Property AlunoExterno() As Boolean
        Get
            ' A null reads as False, so False alone cannot tell a stored False from no value.
            Dim o As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AlunoExterno)
            If o Is Nothing Then
                Return False
            Else
                Return o.Value
            End If
        End Get
        Set(ByVal value As Boolean)

            SetColumnValue(Columns.AlunoExterno, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AlunoExternoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.AlunoExterno) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' True on a null column writes False, not True. The flag only makes the column
            ' non-null and does not set the flag value itself.
            Dim o As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AlunoExterno)
            If Not value Then
                SetColumnValue(Columns.AlunoExterno, Nothing)
            ElseIf value And o Is Nothing Then
                SetColumnValue(Columns.AlunoExterno, False)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno() As Integer
        Get
            ' A null reads as 0, so a record with no FK_Aluno and one holding 0 give the same
            ' result.
            Dim o As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            If o Is Nothing Then
                Return 0
            Else
                Return o.Value
            End If
        End Get
        Set(ByVal value As Integer)

            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_AlunoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as the other HasValue setters: False nulls the column, and True fills a
            ' null with 0 and leaves other values alone.
            Dim o As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            If Not value Then
                SetColumnValue(Columns.Fk_Aluno, Nothing)
            ElseIf value And o Is Nothing Then
                SetColumnValue(Columns.Fk_Aluno, 0)
            End If
        End Set
    End Property

    <XmlAttribute("NotaExame1Fase")> _
    Public Property NotaExame1Fase() As Integer
        Get
            ' A missing value reads as 0 and cannot be told apart from a real 0 without
            ' NotaExame1FaseHasValue.
            Dim o As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NotaExame1Fase)
            If o Is Nothing Then
                Return 0
            Else
                Return o.Value
            End If
        End Get
        Set(ByVal value As Integer)

            SetColumnValue(Columns.NotaExame1Fase, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NotaExame1FaseHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.NotaExame1Fase) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim o As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NotaExame1Fase)
            If Not value Then
                SetColumnValue(Columns.NotaExame1Fase, Nothing)
            ElseIf value And o Is Nothing Then
                SetColumnValue(Columns.NotaExame1Fase, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DataExame")> _
    Public Property DataExame() As Date
        Get
            ' A null date reads as 1 January 1900, not Date.MinValue. Code that tests for a
            ' missing date through this getter must compare against that exact date.
            Dim o As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DataExame)
            If o Is Nothing Then
                Return New Date(1900, 1, 1)
            Else
                Return o.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DataExame, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataExameHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.DataExame) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim o As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DataExame)
            If Not value Then
                SetColumnValue(Columns.DataExame, Nothing)
            ElseIf value And o Is Nothing Then
                ' Turning the flag on for a null date stores 1 January 1900. The getter then
                ' returns the same date as before, but DataExameHasValue becomes True.
                SetColumnValue(Columns.DataExame, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            ' Same 1 January 1900 substitute for null as DataExame.
            Dim o As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If o Is Nothing Then
                Return New Date(1900, 1, 1)
            Else
                Return o.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim o As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And o Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' String columns have no HasValue partner. The getter returns whatever GetColumnValue
            ' gives, with no substitute value for null.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            ' A null reads as 1 January 1900, like the other date columns.
            Dim o As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If o Is Nothing Then
                Return New Date(1900, 1, 1)
            Else
                Return o.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' True on a null column stores 1 January 1900. False writes null whatever the column
            ' held.
            Dim o As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And o Is Nothing Then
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

    <XmlAttribute("NotaExame2Fase")> _
    Public Property NotaExame2Fase() As Integer
        Get
            ' A null reads as 0, so it needs NotaExame2FaseHasValue to be told apart from a stored
            ' 0.
            Dim o As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NotaExame2Fase)
            If o Is Nothing Then
                Return 0
            Else
                Return o.Value
            End If
        End Get
        Set(ByVal value As Integer)

            SetColumnValue(Columns.NotaExame2Fase, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NotaExame2FaseHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.NotaExame2Fase) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim o As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NotaExame2Fase)
            If Not value Then
                SetColumnValue(Columns.NotaExame2Fase, Nothing)
            ElseIf value And o Is Nothing Then
                SetColumnValue(Columns.NotaExame2Fase, 0)
            End If
        End Set
    End Property

#End Region


#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_RegistoExames2_3CicloColumn() As TableSchema.TableColumn
        Get
            ' Position-based: returns whichever column was added first in GetTableSchema, which is
            ' the key.
            Return Schema.Columns(0)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            ' Index 1 holds only while FK_Escola stays the second Add in GetTableSchema.
            Return Schema.Columns(1)
        End Get
    End Property


    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_NivelEnsinoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property


    Public Shared ReadOnly Property AlunoExternoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property


    Public Shared ReadOnly Property NotaExame1FaseColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property


    Public Shared ReadOnly Property DataExameColumn() As TableSchema.TableColumn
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


    Public Shared ReadOnly Property NotaExame2FaseColumn() As TableSchema.TableColumn
        Get
            ' Index 13 is the last Add in GetTableSchema, so a column appended there would become
            ' index 14.
            Return Schema.Columns(13)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names that every property getter and setter passes as keys. The FK_ and PK_
    ''' names keep the schema's upper-case prefix, while the properties spell it Fk_ and Pk_.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        Public Shared Pk_RegistoExames2_3Ciclo As String = "PK_RegistoExames2_3Ciclo"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared Fk_NivelEnsino As String = "FK_NivelEnsino"
        Public Shared Fk_Disciplina As String = "FK_Disciplina"
        Public Shared AlunoExterno As String = "AlunoExterno"
        Public Shared Fk_Aluno As String = "FK_Aluno"
        Public Shared NotaExame1Fase As String = "NotaExame1Fase"
        Public Shared DataExame As String = "DataExame"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared NotaExame2Fase As String = "NotaExame2Fase"

    End Structure

#End Region

#Region "Methods"

    ''' <summary>
    ''' Builds a new record, sets every non-key column and saves it. A nullable column cannot be
    ''' left null through this method, so 0, False or a date passed here is stored as given.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varAnoLectivo As Integer, ByVal varFk_NivelEnsino As Integer, ByVal varFk_Disciplina As Integer, ByVal varAlunoExterno As Boolean, ByVal varFk_Aluno As Integer, ByVal varNotaExame1Fase As Integer, ByVal varDataExame As Date, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varNotaExame2Fase As Integer)
        Dim item As New RegistoExame()

        item.Fk_Escola = varFk_Escola

        item.AnoLectivo = varAnoLectivo

        item.Fk_NivelEnsino = varFk_NivelEnsino

        item.Fk_Disciplina = varFk_Disciplina

        item.AlunoExterno = varAlunoExterno

        item.Fk_Aluno = varFk_Aluno

        item.NotaExame1Fase = varNotaExame1Fase

        item.DataExame = varDataExame

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.NotaExame2Fase = varNotaExame2Fase


        ' Uses the web request's user name when running inside an ASP.NET request, and otherwise
        ' the current thread principal's name.
        If (HttpContext.Current IsNot Nothing) Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes every column of the row whose key is varPk_RegistoExames2_3Ciclo without reading it
    ''' first. CreatedOn and CreatedBy are set from the arguments too, so a caller must pass the
    ''' existing values for any column it wants kept.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_RegistoExames2_3Ciclo As Integer, ByVal varFk_Escola As Integer, ByVal varAnoLectivo As Integer, ByVal varFk_NivelEnsino As Integer, ByVal varFk_Disciplina As Integer, ByVal varAlunoExterno As Boolean, ByVal varFk_Aluno As Integer, ByVal varNotaExame1Fase As Integer, ByVal varDataExame As Date, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varNotaExame2Fase As Integer)
        Dim item As New RegistoExame()

        item.Pk_RegistoExames2_3Ciclo = varPk_RegistoExames2_3Ciclo

        item.Fk_Escola = varFk_Escola

        item.AnoLectivo = varAnoLectivo

        item.Fk_NivelEnsino = varFk_NivelEnsino

        item.Fk_Disciplina = varFk_Disciplina

        item.AlunoExterno = varAlunoExterno

        item.Fk_Aluno = varFk_Aluno

        item.NotaExame1Fase = varNotaExame1Fase

        item.DataExame = varDataExame

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.NotaExame2Fase = varNotaExame2Fase

        ' Clears the new state that the parameterless constructor set, so Save treats the record
        ' as the existing row identified by the key set above.
        item.IsNew = False
        ' Same user choice as Insert: the request user inside ASP.NET, and otherwise the thread
        ' principal.
        If (HttpContext.Current IsNot Nothing) Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region
End Class
End Namespace
