' Maps the M_ReuniaoEncarregadoEducacaoHistorico table of the SubSonicProviderEnsinoBasico
' provider to an ActiveRecord class, and supplies an ActiveList collection that can filter itself
' in memory. Every record constructor first calls SetSQLProps, which builds the column schema once
' and registers it with the provider. The Schema property, the indexed column accessors and
' CreateQuery all read that one shared table definition. Each nullable column appears twice: a
' typed property that returns a default when the stored value is Nothing, and a HasValue companion
' that reads or clears the null. The shared Insert and Update methods fill a fresh record and save
' it under the current web or thread user name.
Imports System
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web
Imports System.Threading
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Strongly-typed collection for the ReuniaoEncarregadoEducacaoOrdemTrabalho class.
''' </summary>
<Serializable()> _
Public Class ReuniaoEncarregadoEducacaoOrdemTrabalhoCollection
    Inherits ActiveList(Of ReuniaoEncarregadoEducacaoOrdemTrabalho, ReuniaoEncarregadoEducacaoOrdemTrabalhoCollection)

    Public Sub New()
    End Sub

#Region "Filter"

    ''' <summary>
    ''' Removes items from this list in place and returns the same instance, so calls can be
    ''' chained. An item is dropped when, for any entry in wheres that uses Comparison.Equals, its
    ''' matching property value differs from the entry's ParameterValue. Entries with any other
    ''' comparison never cause a removal.
    ''' </summary>
    Public Function Filter() As ReuniaoEncarregadoEducacaoOrdemTrabalhoCollection
        ' Walks backwards so that removing the item at index i leaves the indexes 0 to i-1, which
        ' are still to be visited, unchanged.
        For i As Integer = Count - 1 To 0 Step -1
            Dim item As ReuniaoEncarregadoEducacaoOrdemTrabalho = Me(i)
            For Each whereItem As Where In wheres
                Dim removeItem As Boolean = False
                ' The lookup ignores case and only sees public instance properties, so a column
                ' name such as "fk_aluno" still finds the Fk_Aluno property.
                Dim prop As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(item, Nothing)
                    Select Case whereItem.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares the boxed values including their type. A
                            ' property holding Integer 5 therefore does not match a ParameterValue
                            ' of Long 5, and the item is removed.
                            If Not Object.Equals(val, whereItem.ParameterValue) Then
                                removeItem = True
                            End If
                    End Select
                End If
                If removeItem Then
                    Remove(item)
                    ' Once the item is removed, its remaining conditions are skipped, so it is
                    ' never tested or removed a second time.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

#End Region

End Class
''' <summary>
'''   Strongly Typed class for M_ReuniaoEncarregadoEducacaoHistorico table.
''' </summary>
<Serializable()> _
Public Class ReuniaoEncarregadoEducacaoHistorico
    Inherits ActiveRecord(Of ReuniaoEncarregadoEducacaoHistorico)


#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Applies the defaults and then marks the record as new, so a later Save inserts a row instead
    ''' of updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub


    ''' <summary>
    ''' Wraps SetDefaults so that the parameterless and loading constructors share the same default
    ''' step.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub


    ''' <summary>
    ''' With useDatabaseDefaults True, the database column defaults are forced. With False, no
    ''' defaults are applied at all, unlike the parameterless constructor. Either way the record is
    ''' marked new.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        SetSQLProps()
        If (useDatabaseDefaults) Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Applies the defaults first, then loads the row whose primary key equals keyID, so the loaded
    ''' values overwrite them.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row where the named column equals columnValue, after the defaults have been
    ''' applied.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Must run before any column access, because the typed properties and the Columns lookups rely
    ''' on the schema that GetTableSchema builds.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
    ''' column accessors work before any record exists.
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
    ''' Runs its body only while IsSchemaInitialized is False, so the table is built and registered
    ''' once. The order of the Columns.Add calls fixes the column indexes 0 to 8 that the *Column
    ''' properties read.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As New TableSchema.Table("M_ReuniaoEncarregadoEducacaoHistorico", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPk_ReuniaoEncarregadoEducacaoHistorico As New TableSchema.TableColumn(schemaTable)
            ' The primary key is auto-increment and not nullable, so the database assigns its
            ' value when a row is inserted.
            colvarPk_ReuniaoEncarregadoEducacaoHistorico.ColumnName = "PK_ReuniaoEncarregadoEducacaoHistorico"
            colvarPk_ReuniaoEncarregadoEducacaoHistorico.DataType = DbType.Int32
            colvarPk_ReuniaoEncarregadoEducacaoHistorico.MaxLength = 0
            colvarPk_ReuniaoEncarregadoEducacaoHistorico.AutoIncrement = True
            colvarPk_ReuniaoEncarregadoEducacaoHistorico.IsNullable = False
            colvarPk_ReuniaoEncarregadoEducacaoHistorico.IsPrimaryKey = True
            colvarPk_ReuniaoEncarregadoEducacaoHistorico.IsForeignKey = False
            colvarPk_ReuniaoEncarregadoEducacaoHistorico.IsReadOnly = False
            schemaTable.Columns.Add(colvarPk_ReuniaoEncarregadoEducacaoHistorico)

            Dim colvarFk_ReuniaoEncarregadoEducacao As New TableSchema.TableColumn(schemaTable)
            colvarFk_ReuniaoEncarregadoEducacao.ColumnName = "FK_ReuniaoEncarregadoEducacao"
            colvarFk_ReuniaoEncarregadoEducacao.DataType = DbType.Int32
            colvarFk_ReuniaoEncarregadoEducacao.MaxLength = 0
            colvarFk_ReuniaoEncarregadoEducacao.AutoIncrement = False
            colvarFk_ReuniaoEncarregadoEducacao.IsNullable = True
            colvarFk_ReuniaoEncarregadoEducacao.IsPrimaryKey = False
            colvarFk_ReuniaoEncarregadoEducacao.IsForeignKey = False
            colvarFk_ReuniaoEncarregadoEducacao.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_ReuniaoEncarregadoEducacao)

            Dim colvarFk_Aluno As New TableSchema.TableColumn(schemaTable)
            colvarFk_Aluno.ColumnName = "FK_Aluno"
            colvarFk_Aluno.DataType = DbType.Int32
            colvarFk_Aluno.MaxLength = 0
            colvarFk_Aluno.AutoIncrement = False
            colvarFk_Aluno.IsNullable = True
            colvarFk_Aluno.IsPrimaryKey = False
            colvarFk_Aluno.IsForeignKey = False
            colvarFk_Aluno.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Aluno)

            Dim colvarEmail As New TableSchema.TableColumn(schemaTable)
            colvarEmail.ColumnName = "Email"
            ' Email is declared as a nullable Boolean column, not as text, and its property
            ' therefore reads and writes a Boolean.
            colvarEmail.DataType = DbType.Boolean
            colvarEmail.MaxLength = 0
            colvarEmail.AutoIncrement = False
            colvarEmail.IsNullable = True
            colvarEmail.IsPrimaryKey = False
            colvarEmail.IsForeignKey = False
            colvarEmail.IsReadOnly = False
            schemaTable.Columns.Add(colvarEmail)

            Dim colvarImpresso As New TableSchema.TableColumn(schemaTable)
            colvarImpresso.ColumnName = "Impresso"
            colvarImpresso.DataType = DbType.Boolean
            colvarImpresso.MaxLength = 0
            colvarImpresso.AutoIncrement = False
            colvarImpresso.IsNullable = True
            colvarImpresso.IsPrimaryKey = False
            colvarImpresso.IsForeignKey = False
            colvarImpresso.IsReadOnly = False
            schemaTable.Columns.Add(colvarImpresso)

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
            ' CreatedBy and ModifiedBy are non-Unicode strings limited to 50 characters.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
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
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            ' BaseSchema is assigned before the provider registration, so Schema can return it as
            ' soon as this method ends.
            BaseSchema = schemaTable
            ' Add this table to the database
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_ReuniaoEncarregadoEducacaoHistorico", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Returns a new Query over this table's schema, building the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Properties"

    <XmlAttribute("Pk_ReuniaoEncarregadoEducacaoHistorico")> _
    Public Property Pk_ReuniaoEncarregadoEducacaoHistorico() As Integer
        Get
            ' The key is read as a plain Integer because the column is declared non-nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_ReuniaoEncarregadoEducacaoHistorico)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ReuniaoEncarregadoEducacaoHistorico, value)
        End Set
    End Property

    <XmlAttribute("Fk_ReuniaoEncarregadoEducacao")>
    Public Property Fk_ReuniaoEncarregadoEducacao() As Integer
        Get
            ' A null foreign key reads as 0, which looks the same as a stored 0. Use
            ' Fk_ReuniaoEncarregadoEducacaoHasValue to tell them apart.
            Return GetColumnValue(Of Integer?)(Columns.Fk_ReuniaoEncarregadoEducacao).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ReuniaoEncarregadoEducacao, value)
        End Set
    End Property


    ''' <summary>
    ''' Setting False stores Nothing. Setting True stores 0 only when the column is currently null,
    ''' and otherwise leaves it alone. For example, with a stored value of 7, setting True keeps 7,
    ''' and setting False clears it to null.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_ReuniaoEncarregadoEducacaoHasValue() As Boolean
        Get
            Dim value = GetColumnValue(Of Integer?)(Columns.Fk_ReuniaoEncarregadoEducacao)

            Return value.HasValue
        End Get
        Set(ByVal value As Boolean)

            Dim oldValue = GetColumnValue(Of Integer?)(Columns.Fk_ReuniaoEncarregadoEducacao)

            If Not value Then
                SetColumnValue(Columns.Fk_ReuniaoEncarregadoEducacao, Nothing)
            ElseIf value And Not oldValue.HasValue Then
                SetColumnValue(Columns.Fk_ReuniaoEncarregadoEducacao, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Aluno")>
    Public Property Fk_Aluno() As Integer
        Get
            ' A null FK_Aluno reads as 0. Fk_AlunoHasValue shows whether the column is actually
            ' set.
            Return GetColumnValue(Of Integer?)(Columns.Fk_Aluno).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property


    <XmlIgnore()>
    Public Property Fk_AlunoHasValue() As Boolean
        Get
            Dim value = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)

            Return value.HasValue
        End Get
        Set(ByVal value As Boolean)

            ' Same rule as the other HasValue setters: False clears the column to null, and True
            ' on a null column stores 0.
            Dim oldValue = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)

            If Not value Then
                SetColumnValue(Columns.Fk_Aluno, Nothing)
            ElseIf value And Not oldValue.HasValue Then
                SetColumnValue(Columns.Fk_Aluno, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Email")>
    Public Property Email() As Boolean
        Get
            ' A null Email reads as False, so EmailHasValue is needed to tell a stored False from
            ' a missing value.
            Return GetColumnValue(Of Boolean?)(Columns.Email).GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Email, value)
        End Set
    End Property


    <XmlIgnore()>
    Public Property EmailHasValue() As Boolean
        Get
            Dim value = GetColumnValue(Of Boolean?)(Columns.Email)

            Return value.HasValue
        End Get
        Set(ByVal value As Boolean)

            Dim oldValue = GetColumnValue(Of Boolean?)(Columns.Email)

            If Not value Then
                SetColumnValue(Columns.Email, Nothing)
            ElseIf value And Not oldValue.HasValue Then
                ' Turning HasValue on for a null Email stores False, which matches what the getter
                ' already returned for null.
                SetColumnValue(Columns.Email, False)
            End If
        End Set
    End Property

    <XmlAttribute("Impresso")>
    Public Property Impresso() As Boolean
        Get
            ' A null Impresso reads as False, in the same way as Email.
            Return GetColumnValue(Of Boolean?)(Columns.Impresso).GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Impresso, value)
        End Set
    End Property


    <XmlIgnore()>
    Public Property ImpressoHasValue() As Boolean
        Get
            Dim value = GetColumnValue(Of Boolean?)(Columns.Impresso)

            Return value.HasValue
        End Get
        Set(ByVal value As Boolean)

            Dim oldValue = GetColumnValue(Of Boolean?)(Columns.Impresso)

            If Not value Then
                SetColumnValue(Columns.Impresso, Nothing)
            ElseIf value And Not oldValue.HasValue Then
                SetColumnValue(Columns.Impresso, False)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn() As DateTime
        Get
            ' A null CreatedOn reads as the fixed default date passed to GetValueOrDefault, not as
            ' DateTime.MinValue.
            Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property


    <XmlIgnore()>
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim value = GetColumnValue(Of DateTime?)(Columns.CreatedOn)

            Return value.HasValue
        End Get
        Set(ByVal value As Boolean)

            Dim oldValue = GetColumnValue(Of DateTime?)(Columns.CreatedOn)

            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not oldValue.HasValue Then
                ' Stores the same fixed default date that the getter returns for null. As a
                ' result, switching HasValue on does not change what CreatedOn reads.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy() As String
        Get
            ' No default is applied here, so a null column returns Nothing.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn() As DateTime
        Get
            ' A null ModifiedOn reads as the same fixed default date used for CreatedOn.
            Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property


    <XmlIgnore()>
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim value = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)

            Return value.HasValue
        End Get
        Set(ByVal value As Boolean)

            Dim oldValue = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)

            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not oldValue.HasValue Then
                ' As with CreatedOn, True on a null column stores the getter's default date.
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy() As String
        Get
            ' Like CreatedBy, this returns Nothing when the column is null.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Assigns every column through the typed setters, so no nullable column can be saved as null
    ''' through this method. The primary key is left for the database to generate.
    ''' </summary>
    Public Shared Sub Insert(varFk_ReuniaoEncarregadoEducacao As Integer, varFk_Aluno As Integer, varEmail As Boolean, varImpresso As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
        Dim item As New ReuniaoEncarregadoEducacaoHistorico()

        item.Fk_ReuniaoEncarregadoEducacao = varFk_ReuniaoEncarregadoEducacao
        item.Fk_Aluno = varFk_Aluno
        item.Email = varEmail
        item.Impresso = varImpresso
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' Inside a web request the save is attributed to the request's user. Otherwise it falls
        ' back to the current thread principal.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds a record without loading the existing row and overwrites every column with the given
    ''' arguments. Any column the caller does not mean to change must therefore be passed its
    ''' current value.
    ''' </summary>
    Public Shared Sub Update(varPk_ReuniaoEncarregadoEducacaoHistorico As Integer, varFk_ReuniaoEncarregadoEducacao As Integer, varFk_Aluno As Integer, varEmail As Boolean, varImpresso As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
        Dim item As New ReuniaoEncarregadoEducacaoHistorico()

        item.Pk_ReuniaoEncarregadoEducacaoHistorico = varPk_ReuniaoEncarregadoEducacaoHistorico
        item.Fk_ReuniaoEncarregadoEducacao = varFk_ReuniaoEncarregadoEducacao
        item.Fk_Aluno = varFk_Aluno
        item.Email = varEmail
        item.Impresso = varImpresso
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' The constructor marked the record as new. Clearing IsNew makes Save update the row with
        ' the given primary key instead of inserting one.
        item.IsNew = False

        ' Uses the same user-name choice as Insert.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each *Column property returns its column by position, so it must stay in step with the order
    ''' of Columns.Add in GetTableSchema: index 0 is the primary key and index 8 is ModifiedBy.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ReuniaoEncarregadoEducacaoHistoricoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ReuniaoEncarregadoEducacaoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AlunoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property EmailColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property ImpressoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property



    Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    ''' <summary>
    ''' The shared strings are the exact ColumnName values from the schema. The typed properties
    ''' pass them to GetColumnValue and SetColumnValue.
    ''' </summary>
    Public Structure Columns

        Public x As Integer
        Public Shared Pk_ReuniaoEncarregadoEducacaoHistorico As String = "PK_ReuniaoEncarregadoEducacaoHistorico"
        Public Shared Fk_ReuniaoEncarregadoEducacao As String = "FK_ReuniaoEncarregadoEducacao"
        Public Shared Fk_Aluno As String = "FK_Aluno"
        Public Shared Email As String = "Email"
        Public Shared Impresso As String = "Impresso"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
#End Region

End Class

End Namespace
