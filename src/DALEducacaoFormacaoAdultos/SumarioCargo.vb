' Maps the S_SumarioCargo table of the SubSonicProviderEFA provider to the SumarioCargo
' ActiveRecord and adds SumarioCargoCollection, an ActiveList of those records with an in-memory
' Filter. Each record's constructors build the shared schema before marking the record new or
' loading it. Its properties read and write through the Columns name strings. The shared Insert
' and Update fill a fresh object and save it under the current user's name. Filter reads the
' inherited wheres list and drops items whose property, looked up by reflection from each Where's
' ColumnName, fails an Equals test.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALEducacaoFormacaoAdultos
''' <summary>
''' A list of SumarioCargo records; Filter narrows an already loaded list in place rather than
''' querying the database.
''' </summary>
<Serializable()>
Public Class SumarioCargoCollection
    Inherits ActiveList(Of SumarioCargo, SumarioCargoCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Walks the list from the end so that removing an item never shifts one not yet visited. Only
    ''' Comparison.Equals removes anything; a Where with any other comparison is ignored. The same
    ''' instance is returned after being changed. Example: Fk_Turma values 4, 5, 4 and one Where of
    ''' Fk_Turma Equals 4 remove the middle item and leave two.
    ''' </summary>
    Public Overloads Function Filter() As SumarioCargoCollection
        Dim index As Integer = Count - 1

        While index >= 0
            Dim obj As SumarioCargo = Me(index)

            ' An item stays only if no Where rejects it; the first rejecting Where removes it.
            For Each col As Where In wheres

                Dim remove As Boolean = False
                ' ColumnName has to be the exact name of a public SumarioCargo property, such as
                ' HoraInicio, because it is used for a reflection lookup and not as a database
                ' column.
                Dim field As System.Reflection.PropertyInfo =
                            obj.GetType().GetProperty(col.ColumnName)

                If field.CanRead Then

                    Dim itemValue As Object = field.GetValue(obj, Nothing)

                    Dim c As Comparison = col.Comparison

                    Select Case c
                        Case Comparison.Equals
                            ' Object.Equals compares type as well as value. An Integer 5 against a
                            ' Long 5 gives False and the item is removed, so ParameterValue must
                            ' have the property's type. An itemValue of Nothing, as from a NULL
                            ' HoraInicio, matches only a Nothing ParameterValue.
                            If Not (Object.Equals(itemValue, col.ParameterValue)) Then _
                                remove = True
                    End Select
                End If

                ' After a removal the loop stops checking further Wheres, because obj is no longer
                ' in the list and removing it again would be pointless.
                If remove Then
                    Me.Remove(obj)
                    Exit For
                End If
            Next

            ' Removing the item at index moves only already checked items down, so index - 1 is
            ' still the next unchecked one.
            index = index - 1
        End While

        Return Me
    End Function
End Class

''' <summary>
''' One row of S_SumarioCargo with seven columns, all non-nullable except HoraInicio and HoraFim,
''' which hold text rather than times.
''' </summary>
<Serializable()>
Public Class SumarioCargo
    Inherits ActiveRecord(Of SumarioCargo)

#Region " Constructors "

    ''' <summary>
    ''' Creates an unsaved record with the library defaults; MarkNew makes a later Save insert.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With False no defaults at all are applied; with True, ForceDefaults replaces SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are set first and then overwritten by the row whose primary key Pk_SumarioCargo
    ''' equals keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName should be one of the Columns strings, for example Columns.Fk_Turma.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region " Schema and Query Accessor  "

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first access, so shared callers like CreateQuery need no instance.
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
        ' A table is built and registered with the provider only while IsSchemaInitialized is
        ' False.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table =
                    New TableSchema.Table("S_SumarioCargo", TableType.Table,
                    DataService.GetInstance("SubSonicProviderEFA"))
            ' Column order here fixes the positions used by the accessors at the end of the class,
            ' from 0 for Pk_SumarioCargo to 6 for Sumario.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns
            Dim colvarPk_SumarioCargo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPk_SumarioCargo.ColumnName = "Pk_SumarioCargo"
            colvarPk_SumarioCargo.DataType = DbType.Int32
            colvarPk_SumarioCargo.MaxLength = 0
            ' The database supplies the key on insert, so Insert leaves it unset.
            colvarPk_SumarioCargo.AutoIncrement = True
            colvarPk_SumarioCargo.IsNullable = False
            colvarPk_SumarioCargo.IsPrimaryKey = True
            colvarPk_SumarioCargo.IsForeignKey = False
            colvarPk_SumarioCargo.IsReadOnly = False
            schemaTable.Columns.Add(colvarPk_SumarioCargo)

            Dim colvarFk_Turma As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_Turma.ColumnName = "Fk_Turma"
            colvarFk_Turma.DataType = DbType.Int32
            colvarFk_Turma.MaxLength = 0
            colvarFk_Turma.AutoIncrement = False
            colvarFk_Turma.IsNullable = False
            colvarFk_Turma.IsPrimaryKey = False
            ' Fk_Turma and Fk_Professor carry no foreign-key metadata despite their names.
            colvarFk_Turma.IsForeignKey = False
            colvarFk_Turma.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Turma)

            Dim colvarFk_Professor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_Professor.ColumnName = "Fk_Professor"
            colvarFk_Professor.DataType = DbType.Int32
            colvarFk_Professor.MaxLength = 0
            colvarFk_Professor.AutoIncrement = False
            colvarFk_Professor.IsNullable = False
            colvarFk_Professor.IsPrimaryKey = False
            colvarFk_Professor.IsForeignKey = False
            colvarFk_Professor.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Professor)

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
            ' HoraInicio and HoraFim are nullable ANSI strings of at most 50 characters, so the
            ' time of day is stored as text rather than as a DateTime like Data.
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

            Dim colvarSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarSumario.ColumnName = "Sumario"
            colvarSumario.DataType = DbType.AnsiString
            ' Sumario allows up to 8000 ANSI characters and is declared non-nullable, unlike the
            ' two time columns.
            colvarSumario.MaxLength = 8000
            colvarSumario.AutoIncrement = False
            colvarSumario.IsNullable = False
            colvarSumario.IsPrimaryKey = False
            colvarSumario.IsForeignKey = False
            colvarSumario.IsReadOnly = False
            schemaTable.Columns.Add(colvarSumario)

            ' Storing the finished table in BaseSchema is what lets Schema skip rebuilding it
            ' later.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEFA").AddSchema(
                "S_SumarioCargo", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Returns an unexecuted Query over S_SumarioCargo, built on Schema so that the schema exists
    ''' first.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region " Props "

    <XmlAttribute("Pk_SumarioCargo")>
    Public Property Pk_SumarioCargo As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_SumarioCargo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_SumarioCargo, value)
        End Set
    End Property

    <XmlAttribute("Fk_Turma")>
    Public Property Fk_Turma As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Turma)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Turma, value)
        End Set
    End Property

    ''' <summary>
    ''' The column is non-nullable, so the value is read as a plain Integer with no NULL fallback or
    ''' HasValue companion.
    ''' </summary>
    <XmlAttribute("Fk_Professor")>
    Public Property Fk_Professor As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Professor)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Professor, value)
        End Set
    End Property

    <XmlAttribute("Data")>
    Public Property Data As Date
        Get
            Return GetColumnValue(Of Date)(Columns.Data)
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property

    ''' <summary>
    ''' Returned exactly as stored; no parsing or format check is done on the text.
    ''' </summary>
    <XmlAttribute("HoraInicio")>
    Public Property HoraInicio As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraInicio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraInicio, value)
        End Set
    End Property

    <XmlAttribute("HoraFim")>
    Public Property HoraFim As String
        Get
            Return GetColumnValue(Of String)(Columns.HoraFim)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HoraFim, value)
        End Set
    End Property

    <XmlAttribute("Sumario")>
    Public Property Sumario As String
        Get
            Return GetColumnValue(Of String)(Columns.Sumario)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sumario, value)
        End Set
    End Property

#End Region

#Region " ForeignKey Properties "

#End Region

#Region " Methods "

#End Region

#Region "Shared Methods         "

    ''' <summary>
    ''' Fills a new record and inserts it, leaving the key to the database. The name passed to Save
    ''' is the web request's user when running under ASP.NET and the thread principal's otherwise.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Turma As Integer,
                             ByVal varFk_Professor As Integer, ByVal varData As Date,
                             ByVal varHoraInicio As String, ByVal varHoraFim As String,
                             ByVal varSumario As String)
        Dim item As SumarioCargo =
                    New SumarioCargo()

        item.Fk_Turma = varFk_Turma
        item.Fk_Professor = varFk_Professor
        item.Data = varData
        item.HoraInicio = varHoraInicio
        item.HoraFim = varHoraFim
        item.Sumario = varSumario

        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites all six data columns of the row keyed by varPk_SumarioCargo without loading it,
    ''' so unchanged values must be passed in again.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_SumarioCargo As Integer,
                             ByVal varFk_Turma As Integer, ByVal varFk_Professor As Integer,
                             ByVal varData As Date, ByVal varHoraInicio As String,
                             ByVal varHoraFim As String, ByVal varSumario As String)
        Dim item As SumarioCargo = New SumarioCargo

        item.Pk_SumarioCargo = varPk_SumarioCargo
        item.Fk_Turma = varFk_Turma
        item.Fk_Professor = varFk_Professor
        item.Data = varData
        item.HoraInicio = varHoraInicio
        item.HoraFim = varHoraFim
        item.Sumario = varSumario
        ' Clearing IsNew, set by MarkNew in the constructor, is what turns the following Save into
        ' an update; without it a second row would be inserted.
        item.IsNew = False

        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region " Columns Struct "

    ''' <summary>
    ''' Column name strings shared by the properties above and usable in LoadByParam and Query
    ''' filters.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure needs at least one instance member, and every other member here
        ''' is Shared.
        ''' </summary>
        Dim x As Integer

        Public Shared Pk_SumarioCargo As String = "Pk_SumarioCargo"
        Public Shared Fk_Turma As String = "Fk_Turma"
        Public Shared Fk_Professor As String = "Fk_Professor"
        Public Shared Data As String = "Data"
        Public Shared HoraInicio As String = "HoraInicio"
        Public Shared HoraFim As String = "HoraFim"
        Public Shared Sumario As String = "Sumario"
    End Structure

#End Region

#Region " Columns "

    ''' <summary>
    ''' Each accessor returns a column by position, matching the Add order in GetTableSchema;
    ''' reordering those calls changes what these return.
    ''' </summary>
    Public Shared ReadOnly Property Pk_SumarioCargoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TurmaColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProfessorColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property DataColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property HoraInicioColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property HoraFimColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property SumarioColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

#End Region

End Class
End Namespace
