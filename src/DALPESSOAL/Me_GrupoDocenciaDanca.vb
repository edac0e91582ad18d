' Maps the dbo.ME_GrupoDocenciaDanca table to SubSonic ActiveRecord objects. Me_GrupoDocenciaDanca
' is one row with typed properties over ten columns: an identity key, three text fields, and
' created, modified and deleted date/user pairs. Me_GrupoDocenciaDancaCollection holds rows and
' filters them in memory. Every constructor first runs SetSQLProps, which builds the schema once
' and registers it with the SubSonicProviderInovarPessoal provider; CreateQuery and the
' index-based column accessors rely on that schema. The date properties turn a database null into
' 1 January 1900, and each one has a companion HasValue property that reports or sets nullness.
' Insert and Update save under the current user's name.
Imports SubSonic
Imports SubSonic.Utilities
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Web.Security
Imports System.Threading

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the Me_GrupoDocenciaDanca class.
''' </summary>
<Serializable>
Public Class Me_GrupoDocenciaDancaCollection
    Inherits ActiveList(Of Me_GrupoDocenciaDanca, Me_GrupoDocenciaDancaCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Removes, in place, every item that fails any where condition held by the collection and
    ''' returns this same collection; an empty condition list keeps every item.
    ''' </summary>
    Public Function Filter() As Me_GrupoDocenciaDancaCollection
        ' Iterating backwards keeps the indexes of unvisited items stable while items are removed.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Me_GrupoDocenciaDanca = Me(i)
            For Each w As Where In wheres
                Dim remove As Boolean = False
                ' Column names are matched to public instance properties case-insensitively, so
                ' "sigla" finds Sigla; a name with no matching property leaves pi as Nothing, and
                ' the CanRead check then throws.
                Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim c As Object = pi.GetValue(item, Nothing)
                    ' Only Equals is evaluated; conditions with any other comparison never remove
                    ' an item.
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            ' The comparison is type-sensitive as well as value-sensitive, so the
                            ' Integer 7 in a where matches Pk_GrupoDocenciaDanca 7, but the Long 7
                            ' does not.
                            If Not Object.Equals(c, w.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' The first failed condition removes the item and stops checking it, so it is
                    ' never removed twice.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the ME_GrupoDocenciaDanca table.
''' </summary>
<Serializable>
Public Class Me_GrupoDocenciaDanca
    Inherits ActiveRecord(Of Me_GrupoDocenciaDanca)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Blank record for insertion: schema, then class defaults, then marked new so Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Does not apply SetDefaults; column defaults are forced only when useDatabaseDefaults is
    ''' True.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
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
    ''' Loads by primary key and stays unmarked as new, so Save updates the loaded row.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row that matches one column value, for example the CodGrupo column against a group
    ''' code.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region ".Schema Access"

    ''' <summary>
    ''' Return the meta data for this ActiveRecord
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Lazy build lets shared members such as CreateQuery run before any instance has been
            ' created.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' Guarded so that the schema and the provider registration are built only once.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("ME_GrupoDocenciaDanca", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPk_GrupoDocenciaDanca As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_GrupoDocenciaDanca.ColumnName = "PK_GrupoDocenciaDanca"
            colvarPk_GrupoDocenciaDanca.DataType = DbType.Int32
            colvarPk_GrupoDocenciaDanca.MaxLength = 0
            ' The database generates the key, so Insert never assigns Pk_GrupoDocenciaDanca.
            colvarPk_GrupoDocenciaDanca.AutoIncrement = True
            colvarPk_GrupoDocenciaDanca.IsNullable = False
            colvarPk_GrupoDocenciaDanca.IsPrimaryKey = True
            colvarPk_GrupoDocenciaDanca.IsForeignKey = False
            colvarPk_GrupoDocenciaDanca.IsReadOnly = False

            schema.Columns.Add(colvarPk_GrupoDocenciaDanca)

            Dim colvarCodGrupo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodGrupo.ColumnName = "CodGrupo"
            colvarCodGrupo.DataType = DbType.AnsiString
            ' CodGrupo and Sigla allow 50 characters, GrupoDanca 255, and the three user-name
            ' columns 250; every column except the key is nullable.
            colvarCodGrupo.MaxLength = 50
            colvarCodGrupo.AutoIncrement = False
            colvarCodGrupo.IsNullable = True
            colvarCodGrupo.IsPrimaryKey = False
            colvarCodGrupo.IsForeignKey = False
            colvarCodGrupo.IsReadOnly = False

            schema.Columns.Add(colvarCodGrupo)

            Dim colvarSigla As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarSigla.ColumnName = "Sigla"
            colvarSigla.DataType = DbType.AnsiString
            colvarSigla.MaxLength = 50
            colvarSigla.AutoIncrement = False
            colvarSigla.IsNullable = True
            colvarSigla.IsPrimaryKey = False
            colvarSigla.IsForeignKey = False
            colvarSigla.IsReadOnly = False

            schema.Columns.Add(colvarSigla)

            Dim colvarGrupoDanca As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarGrupoDanca.ColumnName = "GrupoDanca"
            colvarGrupoDanca.DataType = DbType.AnsiString
            colvarGrupoDanca.MaxLength = 255
            colvarGrupoDanca.AutoIncrement = False
            colvarGrupoDanca.IsNullable = True
            colvarGrupoDanca.IsPrimaryKey = False
            colvarGrupoDanca.IsForeignKey = False
            colvarGrupoDanca.IsReadOnly = False

            schema.Columns.Add(colvarGrupoDanca)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' The three DateTime audit columns have MaxLength 0 because length does not apply to
            ' them.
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
            colvarCreatedBy.MaxLength = 250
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
            colvarModifiedBy.MaxLength = 250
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
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False

            schema.Columns.Add(colvarDeletedBy)

            ' From here on, Schema returns this table object.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("ME_GrupoDocenciaDanca", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a query bound to this table, building the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query

        Return New Query(Schema)

    End Function
#End Region

#Region "Columns Struct"
    Public Structure Columns

        ''' <summary>
        ''' Present only because a Visual Basic structure must have an instance member; the shared
        ''' fields carry the column names used throughout the class.
        ''' </summary>
        Dim x As Integer

        Public Shared Pk_GrupoDocenciaDanca As String = "PK_GrupoDocenciaDanca"
        Public Shared CodGrupo As String = "CodGrupo"
        Public Shared Sigla As String = "Sigla"
        Public Shared GrupoDanca As String = "GrupoDanca"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"

    End Structure

#End Region

#Region "Typed Columns"

    <XmlAttribute("Pk_GrupoDocenciaDanca")>
    Public Property Pk_GrupoDocenciaDanca As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_GrupoDocenciaDanca)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_GrupoDocenciaDanca, value)
        End Set
    End Property

    <XmlAttribute("CodGrupo")>
    Public Property CodGrupo As String
        Get
            Return GetColumnValue(Of String)(Columns.CodGrupo)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CodGrupo, value)
        End Set
    End Property

    <XmlAttribute("Sigla")>
    Public Property Sigla As String
        Get
            Return GetColumnValue(Of String)(Columns.Sigla)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Sigla, value)
        End Set
    End Property

    <XmlAttribute("GrupoDanca")>
    Public Property GrupoDanca As String
        Get
            Return GetColumnValue(Of String)(Columns.GrupoDanca)
        End Get
        Set(value As String)
            SetColumnValue(Columns.GrupoDanca, value)
        End Set
    End Property

    ''' <summary>
    ''' A null CreatedOn reads as 1 January 1900 instead of throwing, so a null and a stored
    ''' 1900-01-01 look the same here; use CreatedOnHasValue to tell them apart.
    ''' </summary>
    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn As Date
        Get
            Dim result As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If Not result.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Kept out of XML; reports whether CreatedOn holds a date and lets a caller clear the column
    ''' or seed it.
    ''' </summary>
    <XmlIgnore()>
    Public Property CreatedOnHasValue As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim current As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            ' False always clears the column to null.
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' A null ModifiedOn reads as 1900-01-01, so check ModifiedOnHasValue to tell it apart from a
    ''' real date.
    ''' </summary>
    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn As Date
        Get
            Dim result As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If Not result.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML; it reports or changes whether ModifiedOn is null.
    ''' </summary>
    <XmlIgnore()>
    Public Property ModifiedOnHasValue As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim current As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            ' Setting False writes null.
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' A null DeletedOn reads as 1900-01-01, so the getter alone cannot show whether the row
    ''' carries a deletion date; use DeletedOnHasValue for that.
    ''' </summary>
    <XmlAttribute("DeletedOn")>
    Public Property DeletedOn As Date
        Get
            Dim result As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
            If Not result.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(value As Date)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Not serialized; it reports or sets whether DeletedOn is null.
    ''' </summary>
    <XmlIgnore()>
    Public Property DeletedOnHasValue As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim current As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
            ' False nulls DeletedOn.
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")>
    Public Property DeletedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region "Inserting, Updating & Deleting"

    ''' <summary>
    ''' Inserts one row with every non-key column taken from the arguments. The date parameters are
    ''' plain Date, so this always writes a date to CreatedOn, ModifiedOn and DeletedOn; to leave
    ''' one null, set its HasValue property to False on an instance before saving.
    ''' </summary>
    Public Shared Sub Insert(varCodGrupo As String, varSigla As String, varGrupoDanca As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varDeletedOn As Date, varDeletedBy As String)
        Dim item As New Me_GrupoDocenciaDanca()

        item.CodGrupo = varCodGrupo

        item.Sigla = varSigla

        item.GrupoDanca = varGrupoDanca

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Outside a web request, the thread principal supplies the name given to Save; inside one,
        ' the request's user supplies it.
        If HttpContext.Current Is Nothing Then
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(HttpContext.Current.User.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the row with key varPk_GrupoDocenciaDanca without reading it first, so every
    ''' non-key column takes the argument value, and the three dates cannot be written as null.
    ''' </summary>
    Public Shared Sub Update(varPk_GrupoDocenciaDanca As Integer, varCodGrupo As String, varSigla As String, varGrupoDanca As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varDeletedOn As Date, varDeletedBy As String)
        Dim item As New Me_GrupoDocenciaDanca()

        item.Pk_GrupoDocenciaDanca = varPk_GrupoDocenciaDanca

        item.CodGrupo = varCodGrupo

        item.Sigla = varSigla

        item.GrupoDanca = varGrupoDanca

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Clearing IsNew makes Save update this key instead of inserting a new row.
        item.IsNew = False

        If HttpContext.Current Is Nothing Then
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(HttpContext.Current.User.Identity.Name)
        End If
    End Sub

#End Region

#Region "Schema Accessor"

    Public Shared ReadOnly Property Pk_GrupoDocenciaDancaColumn() As TableSchema.TableColumn

        Get

            ' Indexes follow the Add order in GetTableSchema, from 0 for the key through 9 for
            ' DeletedBy; reordering those Adds changes what each accessor returns.
            Return [Schema].Columns(0)

        End Get

    End Property

    Public Shared ReadOnly Property CodGrupoColumn() As TableSchema.TableColumn

        Get

            Return [Schema].Columns(1)

        End Get

    End Property

    Public Shared ReadOnly Property SiglaColumn() As TableSchema.TableColumn

        Get

            Return [Schema].Columns(2)

        End Get

    End Property

    Public Shared ReadOnly Property GrupoDancaColumn() As TableSchema.TableColumn

        Get

            Return [Schema].Columns(3)

        End Get

    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn

        Get

            Return [Schema].Columns(4)

        End Get

    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn

        Get

            Return [Schema].Columns(5)

        End Get

    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn

        Get

            Return [Schema].Columns(6)

        End Get

    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn

        Get

            Return [Schema].Columns(7)

        End Get

    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn

        Get

            Return [Schema].Columns(8)

        End Get

    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn

        Get

            Return [Schema].Columns(9)

        End Get

    End Property

#End Region

End Class
End Namespace
