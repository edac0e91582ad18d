' Maps rows of the CA_Monitorizacao table to SubSonic ActiveRecord objects, and adds an in-memory
' filter to a related collection. The record class builds its table schema once, on first use, and
' registers it with the named data provider. Its typed properties then read and write column
' values through the base class, keyed by the name strings in the Columns structure. Nullable
' integer and date columns are exposed as plain values, each paired with a HasValue flag. Shared
' Insert and Update helpers fill a fresh record from their arguments and save it under the current
' web or thread user name.
Imports InovarMais.Core
Imports System
Imports System.Data
Imports ServiceStack.OrmLite
Imports SubSonic
Imports SubSonic.DataService
Imports System.Collections.Generic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
'/// <summary>
'/// Strongly-typed collection for the MonitorizacaoCreche class.
'/// </summary>
<Serializable()> _
Public Class MonitorizacaoCrecheCollection
    Inherits ActiveList(Of MonitorizacaoCreche, MonitorizacaoCrecheCollection)

    ''' <summary>
    ''' Filters the list in place using the where clauses already stored on it, and returns the same
    ''' instance. Each item is checked against every clause, and an item that fails any Equals
    ''' clause is dropped. No query is sent to the database, so the filter only covers the items
    ''' already loaded.
    ''' </summary>
    Public Function Filter() As MonitorizacaoCrecheCollection
        ' The loop walks from the last index down to zero, so removing the current item never
        ' shifts the positions of items still to be visited. A forward loop would skip the element
        ' that slides into a removed slot.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As MonitorizacaoCreche = Me(i)
            For Each col As Where In Me.wheres
                Dim toRemove As Boolean = False
                ' The clause's column name is matched against a public instance property of the
                ' item, ignoring case. A clause naming "fk_aluno" therefore finds a property
                ' spelled "Fk_Aluno".
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If (pi.CanRead) Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Only the Equals comparison can mark an item for removal. A clause with any
                    ' other comparison leaves the item in the list.
                    Select Case col.Comparison
                        Case Comparison.Equals
                            ' Object.Equals returns True when both values are Nothing, and it
                            ' compares boxed values by type as well as value. A property holding
                            ' Integer 5 therefore fails to match a parameter holding Long 5, and
                            ' the item is removed.
                            If (Not Object.Equals(val, col.ParameterValue)) Then
                                toRemove = True
                            End If
                    End Select
                End If
                ' After one failing clause the item is removed and the clause loop exits. The
                ' remaining clauses are not evaluated against an item that is no longer in the
                ' list.
                If toRemove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function


End Class
'/// <summary>
'/// This is an ActiveRecord class which wraps the CA_Monitorizacao table.
'/// </summary>
<Serializable()> _
Public Class Monitorizacao
    Inherits ActiveRecord(Of Monitorizacao)
#Region "Default Settings"
    ''' <summary>
    ''' Builds a new, unsaved record. The schema is ensured first, so that SetDefaults and MarkNew
    ''' run against a known column set. MarkNew makes a later Save issue an insert.
    ''' </summary>
    Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, the record takes its starting values through
    ''' ForceDefaults. When it is False, no defaults are applied at all, unlike the parameterless
    ''' constructor, which calls SetDefaults.
    ''' </summary>
    Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Wraps the base class's SetDefaults so that the constructors share one call site.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Applies the defaults first and then loads the row whose primary key equals keyID. A row
    ''' found by the load replaces the defaults.
    ''' </summary>
    Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row through a single column and value pair instead of the primary key. The
    ''' columnName is expected to be one of the schema column names, such as those in the Columns
    ''' structure.
    ''' </summary>
    Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this before touching column values, because GetColumnValue and
    ''' SetColumnValue need the schema to exist.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema Accessor"
    ''' <summary>
    ''' Builds the schema lazily. The first read with no schema triggers GetTableSchema, and later
    ''' reads return the cached table.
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
    ''' Runs only while the schema is uninitialised, so repeated constructor calls do not rebuild
    ''' it. Columns are added in a fixed order: the typed column properties further down read them
    ''' by position, from 0 for PK_Monitorizacao to 9 for ModifiedBy. Reordering these blocks would
    ''' therefore change what those properties return.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("CA_Monitorizacao", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            ' The column collection is created empty here and then filled one column at a time.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPkMonitorizacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPkMonitorizacao.ColumnName = "PK_Monitorizacao"
            colvarPkMonitorizacao.DataType = DbType.Int32
            colvarPkMonitorizacao.MaxLength = 0
            ' Auto-increment marks the primary key as generated by the database. Inserts therefore
            ' leave it out and take the value the database assigns.
            colvarPkMonitorizacao.AutoIncrement = True
            colvarPkMonitorizacao.IsNullable = False
            colvarPkMonitorizacao.IsPrimaryKey = True
            colvarPkMonitorizacao.IsForeignKey = False
            colvarPkMonitorizacao.IsReadOnly = False
            schemaTable.Columns.Add(colvarPkMonitorizacao)

            Dim colvarFkDescritor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkDescritor.ColumnName = "FK_Descritor"
            colvarFkDescritor.DataType = DbType.Int32
            colvarFkDescritor.MaxLength = 0
            colvarFkDescritor.AutoIncrement = False
            colvarFkDescritor.IsNullable = True
            colvarFkDescritor.IsPrimaryKey = False
            ' FK_Descritor and FK_Aluno are declared as plain nullable integers with IsForeignKey
            ' False, so no relation is defined between them and other tables in this schema.
            colvarFkDescritor.IsForeignKey = False
            colvarFkDescritor.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkDescritor)

            Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = True
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False
            schemaTable.Columns.Add(colvarAnoLectivo)

            Dim colvarObservacaoes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarObservacaoes.ColumnName = "Observacaoes"
            ' AnsiString with MaxLength 2000 describes a non-Unicode text column of up to 2000
            ' characters. CreatedBy and ModifiedBy below use the same type, limited to 50
            ' characters.
            colvarObservacaoes.DataType = DbType.AnsiString
            colvarObservacaoes.MaxLength = 2000
            colvarObservacaoes.AutoIncrement = False
            colvarObservacaoes.IsNullable = True
            colvarObservacaoes.IsPrimaryKey = False
            colvarObservacaoes.IsForeignKey = False
            colvarObservacaoes.IsReadOnly = False
            schemaTable.Columns.Add(colvarObservacaoes)

            Dim colvarFkAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkAluno.ColumnName = "FK_Aluno"
            colvarFkAluno.DataType = DbType.Int32
            colvarFkAluno.MaxLength = 0
            colvarFkAluno.AutoIncrement = False
            colvarFkAluno.IsNullable = True
            colvarFkAluno.IsPrimaryKey = False
            colvarFkAluno.IsForeignKey = False
            colvarFkAluno.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkAluno)

            Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            schemaTable.Columns.Add(colvarMes)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            ' The finished table is stored in BaseSchema before it is registered with the
            ' provider. Once stored, IsSchemaInitialized guards against a second build, and the
            ' provider can resolve the table by name when queries are built.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_Monitorizacao", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Creates a query bound to this table's schema. Reading Schema here initialises it if no
    ''' instance has been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"
    ''' <summary>
    ''' The primary key is read as a non-nullable Integer. On a new record that has not been saved,
    ''' it holds whatever value the base class has for the column.
    ''' </summary>
    <XmlAttribute("Pk_Monitorizacao")> _
    Public Property Pk_Monitorizacao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Monitorizacao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Monitorizacao, value)
        End Set
    End Property

    <XmlAttribute("Fk_Descritor")> _
    Public Property Fk_Descritor() As Integer
        Get
            ' A database null is reported as 0, so a stored 0 and a missing value look the same
            ' through this property. Use Fk_DescritorHasValue to tell them apart.
            Dim x As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Descritor)
            If x Is Nothing Then
                Return 0
            Else
                Return CType(x, Integer)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Descritor, value)
        End Set
    End Property
    ''' <summary>
    ''' Pairs with Fk_Descritor to expose its nullability. Setting False writes a database null.
    ''' Setting True writes 0 only when the column is currently null, and leaves an existing value
    ''' untouched, so a value of 7 stays 7.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Fk_DescritorHasValue]() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Descritor) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim x As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Descritor)
            If value = False Then
                SetColumnValue(Columns.Fk_Descritor, Nothing)
            ElseIf value And x Is Nothing Then
                SetColumnValue(Columns.Fk_Descritor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As Integer
        Get
            ' Same null-to-0 mapping as Fk_Descritor. Check AnoLectivoHasValue before treating 0
            ' as a real value.
            Dim x As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
            If x Is Nothing Then
                Return 0
            Else
                Return CType(x, Integer)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [AnoLectivoHasValue]() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim x As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
            If value = False Then
                SetColumnValue(Columns.AnoLectivo, Nothing)
            ElseIf value And x Is Nothing Then
                SetColumnValue(Columns.AnoLectivo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Observacaoes")> _
    Public Property Observacaoes() As String
        Get
            Return GetColumnValue(Of String)(Columns.Observacaoes)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Observacaoes, value)
        End Set
    End Property

    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno() As Integer
        Get
            ' A null FK_Aluno reads as 0. Assigning 0 through this setter stores 0, not null, so
            ' Fk_AlunoHasValue = False is the only way to clear the column.
            Dim x As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            If x Is Nothing Then
                Return 0
            Else
                Return CType(x, Integer)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [Fk_AlunoHasValue]() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim x As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            If value = False Then
                SetColumnValue(Columns.Fk_Aluno, Nothing)
            ElseIf value And x Is Nothing Then
                SetColumnValue(Columns.Fk_Aluno, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            ' A null Mes reads as 0. Since 0 falls outside months 1 to 12, a 0 here can be a null
            ' as well as a stored 0, and MesHasValue tells which.
            Dim x As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
            If x Is Nothing Then
                Return 0
            Else
                Return CType(x, Integer)
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [MesHasValue]() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Integer))(Columns.Mes) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim x As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
            If value = False Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf value And x Is Nothing Then
                SetColumnValue(Columns.Mes, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            ' A null date is reported as 1 January 1900 rather than DateTime.MinValue. Callers
            ' comparing against that sentinel should check CreatedOnHasValue instead.
            Dim x As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If x Is Nothing Then
                Return New Date(1900, 1, 1)
            Else
                Return CType(x, Date)
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [CreatedOnHasValue]() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim x As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If value = False Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And x Is Nothing Then
                ' Marking the date as present, when it was null, stores the same 1 January 1900
                ' sentinel that the getter returns for null. An existing date is kept unchanged.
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
    Public Property ModifiedOn() As Date
        Get
            ' Same 1 January 1900 sentinel for a null ModifiedOn as for CreatedOn.
            Dim x As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If x Is Nothing Then
                Return New Date(1900, 1, 1)
            Else
                Return CType(x, Date)
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [ModifiedOnHasValue]() As Boolean
        Get
            If Not GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim x As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If value = False Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And x Is Nothing Then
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

#End Region

#Region "Aggregate Helpers"

#End Region

#Region "InsertUpdateDescritor"

    ''' <summary>
    ''' Creates and saves a new row in one call. Each argument goes through the typed setters, so
    ''' the nullable columns are always written as values. Passing 0 or 1900-01-01 stores those
    ''' values rather than nulls.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Descritor As Integer, varAnoLectivo As Integer, varObservacaoes As String, varFk_Aluno As Integer, varMes As Integer, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String)
        Dim item As New Monitorizacao()

        item.Fk_Descritor = varFk_Descritor

        item.AnoLectivo = varAnoLectivo

        item.Observacaoes = varObservacaoes

        item.Fk_Aluno = varFk_Aluno

        item.Mes = varMes

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Save receives the user name of the current web request when a request context exists.
        ' Outside a request, such as in a service or test, it uses the thread's principal.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row with the given primary key. Nothing is loaded first, so
    ''' the created and modified fields are replaced with whatever the caller passes.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Monitorizacao As Integer, ByVal varFk_Descritor As Integer, varAnoLectivo As Integer, varObservacaoes As String, varFk_Aluno As Integer, varMes As Integer, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String)
        Dim item As New Monitorizacao()

        item.Pk_Monitorizacao = varPk_Monitorizacao

        item.Fk_Descritor = varFk_Descritor

        item.AnoLectivo = varAnoLectivo

        item.Observacaoes = varObservacaoes

        item.Fk_Aluno = varFk_Aluno

        item.Mes = varMes

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew makes Save issue an update keyed on Pk_Monitorizacao instead of an
        ' insert. Without this line, a new constructor-made record would be inserted as a
        ' duplicate with a generated key.
        item.IsNew = False

        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Returns the column at position 0 of the schema. Each of these accessors relies on the order
    ''' in which GetTableSchema adds the columns.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MonitorizacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DescritorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ObservacaoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

#End Region
#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names used as keys by GetColumnValue and SetColumnValue. Each string must
    ''' match the ColumnName given in GetTableSchema: PK_Monitorizacao and FK_Aluno are upper-case
    ''' there, and the property names differ in case.
    ''' </summary>
    Public Structure Columns

        Public x As Integer

        ''' <summary>
        ''' These are Shared fields, not constants, so they are reachable without an instance of the
        ''' structure.
        ''' </summary>
        Public Shared Pk_Monitorizacao As String = "PK_Monitorizacao"

        Public Shared Fk_Descritor As String = "FK_Descritor"

        Public Shared AnoLectivo As String = "AnoLectivo"

        Public Shared Observacaoes As String = "Observacaoes"

        Public Shared Fk_Aluno As String = "FK_Aluno"

        Public Shared Mes As String = "Mes"

        Public Shared CreatedOn As String = "CreatedOn"

        Public Shared CreatedBy As String = "CreatedBy"

        Public Shared ModifiedOn As String = "ModifiedOn"

        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region
End Class
End Namespace
