' Maps rows of the dbo.ComunicacaoFaltaDisciplina table, reached through the SubSonic provider
' "SubSonicProviderInovarPessoal", to an ActiveRecord with typed properties, and provides a
' matching list type that can narrow itself in memory. The table schema is built lazily by
' GetTableSchema, which every constructor and the Schema property reach through SetSQLProps. Each
' property reads and writes its value through GetColumnValue and SetColumnValue, keyed by the
' column-name strings in the Columns structure. The shared Insert and Update methods fill a fresh
' record and save it under the current web or thread user's name. The typed column accessors index
' the schema by position, so they depend on the order in which GetTableSchema adds columns.
Imports System
Imports System.Collections.Generic

Imports System.Linq
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations


Namespace LorroTix.DALPESSOAL
#Region " Collections "
''' <summary>
''' Collection of ComunicacaoFaltaDisciplina
''' </summary>
<Serializable()>
Public Class ComunicacaoFaltaDisciplinaCollection
    Inherits ActiveList(Of ComunicacaoFaltaDisciplina, ComunicacaoFaltaDisciplinaCollection)

  ''' <summary>
  ''' Removes, in place, every item that fails any Equals condition in the inherited wheres list,
  ''' then returns this same list rather than a copy. It walks from the last index down to 0 so that
  ''' removing an item never shifts items that are still waiting to be checked. For example, with a
  ''' where of Turma_Ano = "10", an item holding "11" is removed and an item holding "10" is kept.
  ''' Conditions with any other Comparison value never cause a removal.
  ''' </summary>
  Public Function Filter() As ComunicacaoFaltaDisciplinaCollection
        For i = Me.Count - 1 To 0 Step -1
            Dim item As ComunicacaoFaltaDisciplina = Me(i)
            For Each Where As SubSonic.Where In wheres
                Dim compareAll As Boolean = False
                Dim t As Type = item.[GetType]()
                ' The where's ColumnName is matched against public instance properties ignoring
                ' case, so the column name "PK_ComunicacaoFaltaDisciplina" resolves to the
                ' property Pk_ComunicacaoFaltaDisciplina.
                Dim info As System.Reflection.PropertyInfo = t.GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If info.CanRead Then
                    Dim val = info.GetValue(item, Nothing)

                    Select Case Where.Comparison
                        Case SubSonic.Comparison.Equals
                            'we have to be careful around nulls
                            If Not Object.Equals(val, Where.ParameterValue) Then
                                compareAll = True
                            End If
                    End Select
                End If
                If compareAll Then
                    Me.Remove(item)
                    ' Once the item has been removed, its remaining conditions are skipped.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
#End Region

#Region " Custom Properties "
<Serializable()>
Public Class ComunicacaoFaltaDisciplina
    Inherits ActiveRecord(Of ComunicacaoFaltaDisciplina)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds the schema, applies SetDefaults and marks the record new, so a later Save inserts a
    ''' row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
      ''' <summary>
      ''' Applies database defaults through ForceDefaults only when asked. With False, no defaults
      ''' are applied at all, but the record is still marked new.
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
    ''' Loads an existing row by primary key. Defaults are set first and then overwritten by the
    ''' loaded values, and the record is not marked new.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub


    ''' <summary>
    ''' Loads the row whose named column equals the given value, using the same order of steps as
    ''' the key constructor.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared, so the schema is built the first time any instance is created or any static accessor
    ''' is used.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
  ''' <summary>
  ''' Lazily builds the schema when BaseSchema is still Nothing. CreateQuery and every typed column
  ''' accessor go through this property.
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
        ' Guards against building and registering the schema more than once.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("ComunicacaoFaltaDisciplina", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns

            Dim colvarPkComunicacaoFaltaDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarPkComunicacaoFaltaDisciplina.ColumnName = "PK_ComunicacaoFaltaDisciplina"
            colvarPkComunicacaoFaltaDisciplina.DataType = DbType.Int32
            colvarPkComunicacaoFaltaDisciplina.MaxLength = 0
            ' Auto-increment key: the database supplies it on insert, which is why Insert never
            ' sets it.
            colvarPkComunicacaoFaltaDisciplina.AutoIncrement = True
            colvarPkComunicacaoFaltaDisciplina.IsNullable = False
            colvarPkComunicacaoFaltaDisciplina.IsPrimaryKey = True
            colvarPkComunicacaoFaltaDisciplina.IsForeignKey = False
            colvarPkComunicacaoFaltaDisciplina.IsReadOnly = False
            tblSchema.Columns.Add(colvarPkComunicacaoFaltaDisciplina)

            Dim colvarFkComunicacaoFalta As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkComunicacaoFalta.ColumnName = "FK_ComunicacaoFalta"
            colvarFkComunicacaoFalta.DataType = DbType.Int32
            colvarFkComunicacaoFalta.MaxLength = 0
            colvarFkComunicacaoFalta.AutoIncrement = False
            ' Nullable in the database. The Fk_ComunicacaoFaltaHasValue property exists to tell a
            ' null apart from 0.
            colvarFkComunicacaoFalta.IsNullable = True
            colvarFkComunicacaoFalta.IsPrimaryKey = False
            colvarFkComunicacaoFalta.IsForeignKey = False
            colvarFkComunicacaoFalta.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkComunicacaoFalta)

            Dim colvarTurma_Ano As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarTurma_Ano.ColumnName = "Turma_Ano"
            ' AnsiString columns are non-Unicode text. MaxLength gives the column width in
            ' characters, here 50.
            colvarTurma_Ano.DataType = DbType.AnsiString
            colvarTurma_Ano.MaxLength = 50
            colvarTurma_Ano.AutoIncrement = False
            colvarTurma_Ano.IsNullable = True
            colvarTurma_Ano.IsPrimaryKey = False
            colvarTurma_Ano.IsForeignKey = False
            colvarTurma_Ano.IsReadOnly = False
            tblSchema.Columns.Add(colvarTurma_Ano)

            Dim colvarTurma_Nome As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarTurma_Nome.ColumnName = "Turma_Nome"
            colvarTurma_Nome.DataType = DbType.AnsiString
            colvarTurma_Nome.MaxLength = 100
            colvarTurma_Nome.AutoIncrement = False
            colvarTurma_Nome.IsNullable = True
            colvarTurma_Nome.IsPrimaryKey = False
            colvarTurma_Nome.IsForeignKey = False
            colvarTurma_Nome.IsReadOnly = False
            tblSchema.Columns.Add(colvarTurma_Nome)

            Dim colvarTurma_Disciplina As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarTurma_Disciplina.ColumnName = "Turma_Disciplina"
            colvarTurma_Disciplina.DataType = DbType.AnsiString
            colvarTurma_Disciplina.MaxLength = 255
            colvarTurma_Disciplina.AutoIncrement = False
            colvarTurma_Disciplina.IsNullable = True
            colvarTurma_Disciplina.IsPrimaryKey = False
            colvarTurma_Disciplina.IsForeignKey = False
            colvarTurma_Disciplina.IsReadOnly = False
            tblSchema.Columns.Add(colvarTurma_Disciplina)

            Dim colvarHoraInicio As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarHoraInicio.ColumnName = "HoraInicio"
            ' Start and end times are stored as text rather than as a time type, so no format is
            ' enforced here.
            colvarHoraInicio.DataType = DbType.AnsiString
            colvarHoraInicio.MaxLength = 50
            colvarHoraInicio.AutoIncrement = False
            colvarHoraInicio.IsNullable = True
            colvarHoraInicio.IsPrimaryKey = False
            colvarHoraInicio.IsForeignKey = False
            colvarHoraInicio.IsReadOnly = False
            tblSchema.Columns.Add(colvarHoraInicio)

            Dim colvarHoraFim As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarHoraFim.ColumnName = "HoraFim"
            colvarHoraFim.DataType = DbType.AnsiString
            colvarHoraFim.MaxLength = 50
            colvarHoraFim.AutoIncrement = False
            colvarHoraFim.IsNullable = True
            colvarHoraFim.IsPrimaryKey = False
            colvarHoraFim.IsForeignKey = False
            colvarHoraFim.IsReadOnly = False
            tblSchema.Columns.Add(colvarHoraFim)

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

            ' BaseSchema is set before the schema is registered with the provider, so the Schema
            ' property sees it from this point on.
            BaseSchema = tblSchema
            ' Add this TableSchema to the Schemas collection in the Query service.
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("ComunicacaoFaltaDisciplina", tblSchema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a query bound to this table. Calling it also forces the schema to be built.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Property Settings"

    <XmlAttribute("Pk_ComunicacaoFaltaDisciplina")>
    Public Property Pk_ComunicacaoFaltaDisciplina() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ComunicacaoFaltaDisciplina)
        End Get
        Set
            SetColumnValue(Columns.Pk_ComunicacaoFaltaDisciplina, value)
        End Set
    End Property

    <XmlAttribute("Fk_ComunicacaoFalta")>
    Public Property Fk_ComunicacaoFalta() As Integer
        Get
            ' A null column is read as 0, so 0 cannot be told apart from null here. Use
            ' Fk_ComunicacaoFaltaHasValue for that.
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ComunicacaoFalta)
            Return If(result.HasValue, result.Value, 0)
        End Get
        Set
            SetColumnValue(Columns.Fk_ComunicacaoFalta, value)
        End Set
    End Property
    <XmlIgnore()>
    Public Property Fk_ComunicacaoFaltaHasValue() As Boolean
        Get
            ' True only when the underlying column value is not null.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_ComunicacaoFalta).HasValue, True, False)
        End Get
        Set
            ' Setting False writes null. Setting True writes 0 only when the column is currently
            ' null, so an existing value such as 7 is kept as it is.
            Dim result = GetColumnValue(Of Integer?)(Columns.Fk_ComunicacaoFalta)
            If Not value Then
                SetColumnValue(Columns.Fk_ComunicacaoFalta, (Nothing))
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Fk_ComunicacaoFalta, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Turma_Ano")>
    Public Property Turma_Ano() As String
        Get
            Return GetColumnValue(Of String)(Columns.Turma_Ano)
        End Get
        Set
            SetColumnValue(Columns.Turma_Ano, value)
        End Set
    End Property

    <XmlAttribute("Turma_Nome")>
    Public Property Turma_Nome() As String
        Get
            Return GetColumnValue(Of String)(Columns.Turma_Nome)
        End Get
        Set
            SetColumnValue(Columns.Turma_Nome, value)
        End Set
    End Property

    <XmlAttribute("Turma_Disciplina")>
    Public Property Turma_Disciplina() As String
        Get
            Return GetColumnValue(Of String)(Columns.Turma_Disciplina)
        End Get
        Set
            SetColumnValue(Columns.Turma_Disciplina, value)
        End Set
    End Property

    <XmlAttribute("HoraInicio")>
    Public Property HoraInicio() As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraInicio)
        End Get
        Set
            SetColumnValue(Columns.HoraInicio, value)
        End Set
    End Property

    <XmlAttribute("HoraFim")>
    Public Property HoraFim() As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraFim)
        End Get
        Set
            SetColumnValue(Columns.HoraFim, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn() As DateTime
        Get
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            ' A null column is read as 1900-01-01. Writing that date back stores a real date
            ' rather than null.
            Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
        End Get
        Set
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Same contract as Fk_ComunicacaoFaltaHasValue, except that setting True on a null column
    ''' stores the 1900-01-01 placeholder date.
    ''' </summary>
    <XmlIgnore()>
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue, True, False)
        End Get
        Set
            Dim result = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, (Nothing))
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn() As DateTime
        Get
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            ' Null reads as 1900-01-01, the same as CreatedOn.
            Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
        End Get
        Set
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()>
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue, True, False)
        End Get
        Set
            Dim result = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, (Nothing))
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("DeletedOn")>
    Public Property DeletedOn() As DateTime
        Get
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            ' Null reads as 1900-01-01. Use DeletedOnHasValue to tell whether a deletion date is
            ' really set.
            Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
        End Get
        Set
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    <XmlIgnore()>
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue, True, False)
        End Get
        Set
            Dim result = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, (Nothing))
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")>
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region "Methods"

#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Creates a new record, copies every column except the auto-increment key, and saves it as an
    ''' insert. The key and date arguments are non-nullable types, so this path can never store null
    ''' in those columns. An Fk argument of 0 is stored as 0, not as null.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_ComunicacaoFalta As Integer,
ByVal varTurma_Ano As String,
ByVal varTurma_Nome As String,
ByVal varTurma_Disciplina As String,
ByVal varHoraInicio As String,
ByVal varHoraFim As String,
ByVal varCreatedOn As DateTime,
ByVal varCreatedBy As String,
ByVal varModifiedOn As DateTime,
ByVal varModifiedBy As String,
ByVal varDeletedOn As DateTime,
ByVal varDeletedBy As String)

#Enable Warning IDE1006 ' Naming Styles
        Dim item As ComunicacaoFaltaDisciplina = New ComunicacaoFaltaDisciplina()

        item.Fk_ComunicacaoFalta = varFk_ComunicacaoFalta
        item.Turma_Ano = varTurma_Ano
        item.Turma_Nome = varTurma_Nome
        item.Turma_Disciplina = varTurma_Disciplina
        item.HoraInicio = varHoraInicio
        item.HoraFim = varHoraFim
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' Inside a web request, the request user's name is passed to Save. Otherwise, the name of
        ' the current thread's principal is used.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Overwrites every column of the row whose key is varPk_ComunicacaoFaltaDisciplina without
    ''' loading it first. Callers must therefore pass the current values of any columns they do not
    ''' mean to change.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ComunicacaoFaltaDisciplina As Integer,
ByVal varFk_ComunicacaoFalta As Integer,
ByVal varTurma_Ano As String,
ByVal varTurma_Nome As String,
ByVal varTurma_Disciplina As String,
ByVal varHoraInicio As String,
ByVal varHoraFim As String,
ByVal varCreatedOn As DateTime,
ByVal varCreatedBy As String,
ByVal varModifiedOn As DateTime,
ByVal varModifiedBy As String,
ByVal varDeletedOn As DateTime,
ByVal varDeletedBy As String)

#Enable Warning IDE1006 ' Naming Styles
        Dim item As ComunicacaoFaltaDisciplina = New ComunicacaoFaltaDisciplina()

        item.Pk_ComunicacaoFaltaDisciplina = varPk_ComunicacaoFaltaDisciplina
        item.Fk_ComunicacaoFalta = varFk_ComunicacaoFalta
        item.Turma_Ano = varTurma_Ano
        item.Turma_Nome = varTurma_Nome
        item.Turma_Disciplina = varTurma_Disciplina
        item.HoraInicio = varHoraInicio
        item.HoraFim = varHoraFim
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' Marking the record as not new makes Save update the existing row instead of inserting a
        ' new one.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Positional lookup: index 0 through 12 follow the order of the Columns.Add calls in
    ''' GetTableSchema, from PK_ComunicacaoFaltaDisciplina to DeletedBy. Reordering those calls
    ''' changes what each accessor returns.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ComunicacaoFaltaDisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ComunicacaoFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Turma_AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Turma_NomeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Turma_DisciplinaColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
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
            Return Schema.Columns(12)
        End Get
    End Property

#End Region

#Region "Columns Struct"
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Holds the database column names used as keys by GetColumnValue and SetColumnValue. They must
    ''' match the ColumnName values set in GetTableSchema.
    ''' </summary>
    Public Structure Columns
#Enable Warning IDE1006 ' Naming Styles

        Dim x As Integer
        ''' <summary>
        ''' The database name starts with "PK_" while the property starts with "Pk_". Filter's
        ''' case-insensitive lookup bridges the two.
        ''' </summary>
        Public Shared Pk_ComunicacaoFaltaDisciplina As String = "PK_ComunicacaoFaltaDisciplina"
        Public Shared Fk_ComunicacaoFalta As String = "FK_ComunicacaoFalta"
        Public Shared Turma_Ano As String = "Turma_Ano"
        Public Shared Turma_Nome As String = "Turma_Nome"
        Public Shared Turma_Disciplina As String = "Turma_Disciplina"
        Public Shared HoraInicio As String = "HoraInicio"
        Public Shared HoraFim As String = "HoraFim"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
    End Structure

#End Region

End Class
#End Region
End Namespace
