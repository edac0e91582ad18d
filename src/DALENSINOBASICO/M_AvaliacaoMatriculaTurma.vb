' Maps the dbo.M_AvaliacaoMatriculaTurma table to an active-record class and a matching list type.
' The record builds and registers its nine-column schema once, on first construction or first use
' of Schema. Property accessors then read and write column values by the names in the Columns
' structure. Nullable columns expose a plain value that falls back to 0 or 1900-01-01, plus a
' HasValue flag. The shared Insert and Update helpers build a record and save it under the current
' user name. The list's Filter trims loaded records in memory against its stored where conditions.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO


''' <summary>
''' Strongly-typed collection for the AvaliacaoMatriculaTurma class.
''' </summary>
<Serializable()> _
Public Class AvaliacaoMatriculaTurmaCollection
    Inherits ActiveList(Of AvaliacaoMatriculaTurma, AvaliacaoMatriculaTurmaCollection)
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Visits items from the end so that Remove at index i leaves every lower, still unvisited
    ''' index in place. The list itself is changed and also returned.
    ''' </summary>
    Public Function Filter() As AvaliacaoMatriculaTurmaCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As AvaliacaoMatriculaTurma = Me(i)
            For Each Where As Where In Me.wheres
                Dim isMatch As Boolean = False
                ' The condition's ColumnName is looked up as a public property name on the item,
                ' ignoring case.
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim colValue As Object = prop.GetValue(item, Nothing)
                    ' Only Comparison.Equals is handled; any other comparison leaves isMatch
                    ' False, so such conditions never remove anything.
                    Select Case Where.Comparison
                        Case Comparison.Equals
                            ' isMatch here means the item failed the condition. With Where
                            ' FK_Turma = 3, an item whose Fk_Turma is 7 is removed and one whose
                            ' value is 3 stays.
                            If Not Object.Equals(colValue, Where.ParameterValue) Then
                                isMatch = True
                            End If
                    End Select
                End If
                If isMatch Then
                    Me.Remove(item)
                    ' Leaves the conditions loop once the item is removed, so later conditions are
                    ' not checked against an item no longer in the list.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class


''' <summary>
''' This is an ActiveRecord class which wraps the M_AvaliacaoMatriculaTurma table.
''' </summary>
<Serializable()> _
Public Class AvaliacaoMatriculaTurma
    Inherits ActiveRecord(Of AvaliacaoMatriculaTurma)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a blank record: it ensures the schema, applies default values, then marks the record
    ''' new so that Save inserts rather than updates.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()

        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults is used in place of SetDefaults. When it is
    ''' False, neither runs and the columns start unset. The record is marked new either way.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If (useDatabaseDefaults) Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key equals keyID into this instance. Unlike the parameterless
    ''' constructor, MarkNew is not called here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row matched on one column; columnName should be a schema name such as those in
    ''' Columns, e.g. "FK_Turma".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, so the schema exists before any default is applied or
    ''' any row is loaded.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessors"

    ''' <summary>
    ''' Lazily builds the schema when a shared member, such as a typed column accessor, is reached
    ''' before any instance is created.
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
    ''' Runs its body only while IsSchemaInitialized is False, so repeated calls reuse the one
    ''' shared BaseSchema. Columns are added in table order, and the typed column accessors below
    ''' read them back by index 0 through 8. Adding or reordering a column here therefore means
    ''' updating those indexes as well.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schemaTable As New TableSchema.Table("M_AvaliacaoMatriculaTurma", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPkAvaliacaoMatriculaTurma As New TableSchema.TableColumn(schemaTable)
            colvarPkAvaliacaoMatriculaTurma.ColumnName = "PK_AvaliacaoMatriculaTurma"
            colvarPkAvaliacaoMatriculaTurma.DataType = DbType.Int32
            colvarPkAvaliacaoMatriculaTurma.MaxLength = 0
            ' The key is generated by the database, so a new record's Pk_AvaliacaoMatriculaTurma
            ' is not meant to be supplied by Insert.
            colvarPkAvaliacaoMatriculaTurma.AutoIncrement = True
            colvarPkAvaliacaoMatriculaTurma.IsNullable = False
            colvarPkAvaliacaoMatriculaTurma.IsPrimaryKey = True
            colvarPkAvaliacaoMatriculaTurma.IsForeignKey = False
            colvarPkAvaliacaoMatriculaTurma.IsReadOnly = False
            schemaTable.Columns.Add(colvarPkAvaliacaoMatriculaTurma)

            Dim colvarFkMatricula As New TableSchema.TableColumn(schemaTable)
            colvarFkMatricula.ColumnName = "FK_Matricula"
            colvarFkMatricula.DataType = DbType.Int32
            colvarFkMatricula.MaxLength = 0
            colvarFkMatricula.AutoIncrement = False
            ' The three FK columns are nullable and not flagged as foreign keys, so the schema
            ' sets no link to other tables for them.
            colvarFkMatricula.IsNullable = True
            colvarFkMatricula.IsPrimaryKey = False
            colvarFkMatricula.IsForeignKey = False
            colvarFkMatricula.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkMatricula)

            Dim colvarFkTurma As New TableSchema.TableColumn(schemaTable)
            colvarFkTurma.ColumnName = "FK_Turma"
            colvarFkTurma.DataType = DbType.Int32
            colvarFkTurma.MaxLength = 0
            colvarFkTurma.AutoIncrement = False
            colvarFkTurma.IsNullable = True
            colvarFkTurma.IsPrimaryKey = False
            colvarFkTurma.IsForeignKey = False
            colvarFkTurma.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkTurma)

            Dim colvarFkAvaliacaoMatricula As New TableSchema.TableColumn(schemaTable)
            colvarFkAvaliacaoMatricula.ColumnName = "FK_AvaliacaoMatricula"
            colvarFkAvaliacaoMatricula.DataType = DbType.Int32
            colvarFkAvaliacaoMatricula.MaxLength = 0
            colvarFkAvaliacaoMatricula.AutoIncrement = False
            colvarFkAvaliacaoMatricula.IsNullable = True
            colvarFkAvaliacaoMatricula.IsPrimaryKey = False
            colvarFkAvaliacaoMatricula.IsForeignKey = False
            colvarFkAvaliacaoMatricula.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkAvaliacaoMatricula)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' CreatedBy and ModifiedBy are non-Unicode text limited to 250 characters;
            ' MomentoEstrangeiro below allows 255.
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            Dim colvarMomentoEstrangeiro As New TableSchema.TableColumn(schemaTable)
            colvarMomentoEstrangeiro.ColumnName = "MomentoEstrangeiro"
            colvarMomentoEstrangeiro.DataType = DbType.AnsiString
            colvarMomentoEstrangeiro.MaxLength = 255
            colvarMomentoEstrangeiro.AutoIncrement = False
            colvarMomentoEstrangeiro.IsNullable = True
            colvarMomentoEstrangeiro.IsPrimaryKey = False
            colvarMomentoEstrangeiro.IsForeignKey = False
            colvarMomentoEstrangeiro.IsReadOnly = False
            schemaTable.Columns.Add(colvarMomentoEstrangeiro)

            ' Stores the schema before registering it. Schema and the typed column accessors
            ' return this shared instance.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_AvaliacaoMatriculaTurma", schemaTable)
        End If
    End Sub

    Public Shared Function CreateQuery() As Query
        ' Passing Schema rather than BaseSchema means a query can be created before any record
        ' exists; the schema is built on demand.
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    <XmlAttribute("Pk_AvaliacaoMatriculaTurma")> _
    Public Property Pk_AvaliacaoMatriculaTurma() As Integer
        Get
            ' The key is read as a non-nullable Integer, since the column does not allow nulls.
            Return GetColumnValue(Of Integer)(Columns.Pk_AvaliacaoMatriculaTurma)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_AvaliacaoMatriculaTurma, value)
        End Set
    End Property

    <XmlAttribute("Fk_Matricula")> _
    Public Property Fk_Matricula() As Integer
        Get
            ' A null column reads as 0, so 0 cannot be told apart from a missing value here; use
            ' Fk_MatriculaHasValue for that.
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Matricula)
            If columnValue.HasValue Then
                Return columnValue.Value
            End If
            Return 0
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Matricula, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_MatriculaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Fk_Matricula) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column to null. True on a null column stores 0. True on a column
            ' that already holds a value leaves it alone, so a stored 12 stays 12.
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Matricula)
            If (Not value) Then
                SetColumnValue(Columns.Fk_Matricula, Nothing)
            ElseIf (value = True AndAlso val Is Nothing) Then
                SetColumnValue(Columns.Fk_Matricula, CInt(0))
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Turma")> _
    Public Property Fk_Turma() As Integer
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
            If columnValue.HasValue Then
                Return columnValue.Value
            End If
            Return 0
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Turma, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_TurmaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Fk_Turma) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as Fk_MatriculaHasValue: False nulls FK_Turma, and True sets 0 only when
            ' the column was null.
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
            If (Not value) Then
                SetColumnValue(Columns.Fk_Turma, Nothing)
            ElseIf (value = True AndAlso val Is Nothing) Then
                SetColumnValue(Columns.Fk_Turma, CInt(0))
            End If
        End Set
    End Property

    <XmlAttribute("Fk_AvaliacaoMatricula")> _
    Public Property Fk_AvaliacaoMatricula() As Integer
        Get
            ' A null FK_AvaliacaoMatricula reads as 0, matching the other nullable integer
            ' columns.
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AvaliacaoMatricula)
            If columnValue.HasValue Then
                Return columnValue.Value
            End If
            Return 0
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_AvaliacaoMatricula, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_AvaliacaoMatriculaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Fk_AvaliacaoMatricula) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' False nulls FK_AvaliacaoMatricula; True fills in 0 only when no value is present.
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AvaliacaoMatricula)
            If (Not value) Then
                SetColumnValue(Columns.Fk_AvaliacaoMatricula, Nothing)
            ElseIf (value = True AndAlso val Is Nothing) Then
                SetColumnValue(Columns.Fk_AvaliacaoMatricula, CInt(0))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null CreatedOn reads as 1900-01-01 rather than DateTime.MinValue, so callers see
            ' that date for a missing value.
            Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If columnValue.HasValue Then
                Return columnValue.Value
            End If
            Return New DateTime(1900, 1, 1)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Turning the flag on for a null CreatedOn stores 1900-01-01, the same value the
            ' getter shows for null. An existing date is left unchanged.
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If (Not value) Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf (value = True AndAlso val Is Nothing) Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' String columns have no HasValue companion; a null column comes back as Nothing.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Like CreatedOn, a null ModifiedOn reads as 1900-01-01.
            Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If columnValue.HasValue Then
                Return columnValue.Value
            End If
            Return New DateTime(1900, 1, 1)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' False clears ModifiedOn; True stores 1900-01-01 only when the column is null.
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If (Not value) Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf (value = True AndAlso val Is Nothing) Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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

    <XmlAttribute("MomentoEstrangeiro")> _
    Public Property MomentoEstrangeiro() As String
        Get
            ' Returns the text as stored, up to the schema's 255 characters, or Nothing when the
            ' column is null.
            Return GetColumnValue(Of String)(Columns.MomentoEstrangeiro)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.MomentoEstrangeiro, value)
        End Set
    End Property

#End Region


#Region "Shared Methods"

    ''' <summary>
    ''' Creates a new record through the default constructor, copies each argument onto it and saves
    ''' it as an insert. Every nullable column receives a value, so a 0 foreign key is stored as 0,
    ''' not as null. The key is left to the database.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Matricula As Integer, ByVal varFk_Turma As Integer, ByVal varFk_AvaliacaoMatricula As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varMomentoEstrangeiro As String)
        Dim item As New AvaliacaoMatriculaTurma()
        item.Fk_Matricula = varFk_Matricula
        item.Fk_Turma = varFk_Turma
        item.Fk_AvaliacaoMatricula = varFk_AvaliacaoMatricula
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.MomentoEstrangeiro = varMomentoEstrangeiro
        ' Inside a web request the user name comes from the request's user; otherwise it comes
        ' from the current thread's principal. Save receives that name as the acting user.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds a fresh record carrying every column, including the key, and saves it as an update of
    ''' the row with that key. No row is read first, so any column passed as 0 or 1900-01-01
    ''' overwrites the stored value.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_AvaliacaoMatriculaTurma As Integer, ByVal varFk_Matricula As Integer, ByVal varFk_Turma As Integer, ByVal varFk_AvaliacaoMatricula As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varMomentoEstrangeiro As String)
        Dim item As New AvaliacaoMatriculaTurma()
        item.Pk_AvaliacaoMatriculaTurma = varPk_AvaliacaoMatriculaTurma
        item.Fk_Matricula = varFk_Matricula
        item.Fk_Turma = varFk_Turma
        item.Fk_AvaliacaoMatricula = varFk_AvaliacaoMatricula
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.MomentoEstrangeiro = varMomentoEstrangeiro
        ' Without this the default constructor's MarkNew would make Save insert a new row instead
        ' of updating the existing one.
        item.IsNew = False
        ' The acting user name is chosen in the same way as in Insert.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each typed column returns the schema column at a fixed position matching the order in
    ''' GetTableSchema. For example, Fk_TurmaColumn is index 2 because FK_Turma is the third column
    ''' added.
    ''' </summary>
    Public Shared ReadOnly Property Pk_AvaliacaoMatriculaTurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AvaliacaoMatriculaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 4 is CreatedOn, the fifth column added after the key and the three FK columns.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property MomentoEstrangeiroColumn() As TableSchema.TableColumn
        Get
            ' Index 8 is MomentoEstrangeiro, the last of the nine columns.
            Return Schema.Columns(8)
        End Get
    End Property

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Holds the database column names used by every property accessor. These strings must match
    ''' the ColumnName values set in GetTableSchema for reads and writes to find their column.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer

        ''' <summary>
        ''' The key column's name keeps the table's uppercase PK prefix even though the member is
        ''' spelled Pk_.
        ''' </summary>
        Public Shared Pk_AvaliacaoMatriculaTurma As String = "PK_AvaliacaoMatriculaTurma"
        Public Shared Fk_Matricula As String = "FK_Matricula"
        Public Shared Fk_Turma As String = "FK_Turma"
        Public Shared Fk_AvaliacaoMatricula As String = "FK_AvaliacaoMatricula"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared MomentoEstrangeiro As String = "MomentoEstrangeiro"
    End Structure

#End Region
End Class
End Namespace
