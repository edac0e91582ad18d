' Maps the P_PessoalNaoExportaSIGA table of the "SubSonicProviderIdentificacao" provider to a
' SubSonic active record, plus a list type for sets of those records. The table schema is built
' the first time a record is constructed or Schema is read. It is then registered with the
' provider, and every property, typed column and query relies on it. Row values live in the base
' record and are reached by the names in Columns. Nullable columns appear as plain values with a
' separate HasValue flag. The static Insert and Update build a new record from their parameters
' and save it under the current user's name.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO
''' <summary>
''' Controller class for P_PessoalNaoExportaSIGA
''' </summary>
<Serializable()> _
Public Class PessoalNaoExportaSIGACollection
    Inherits ActiveList(Of PessoalNaoExportaSIGA, PessoalNaoExportaSIGACollection)
    ''' <summary>
    ''' Filters the loaded items in place and returns the same instance, so anyone holding this list
    ''' sees the removals. An item stays only if, for every where using Comparison.Equals, the
    ''' item's property with that column name equals the where's value. The property lookup ignores
    ''' case and covers public instance properties. Wheres with any other comparison never remove an
    ''' item. For example, with one where Nome = "A", items whose Nome is "B" are removed.
    ''' </summary>
    Public Function Filter() As PessoalNaoExportaSIGACollection

        ' The loop walks from the last index down so that removing the current item does not shift
        ' the indexes still to be visited. A forward loop would skip the element after each
        ' removal.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As PessoalNaoExportaSIGA = Me(i)
            For Each where As Where In wheres
                ' The flag is reset for each where, so the first where that fails decides the
                ' removal.
                Dim remove As Boolean = False
                ' Get a reference to the property using Reflection.
                Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    'get the value for this record for this property
                    Dim val As New Object
                    ' The property getter supplies the value through reflection. For Fk_Pessoal, a
                    ' null column therefore compares as 0, not as Nothing.
                    val = pi.GetValue(item, Nothing)
                    Select Case where.Comparison
                        Case Comparison.Equals
                            ' Object.Equals also checks the type. An Integer property holding 5
                            ' does not equal a Long parameter of 5, so that item would be removed.
                            If Not Object.Equals(val, where.ParameterValue) Then remove = True
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Once an item is removed, no further wheres are checked for it. This also
                    ' keeps Remove from being called twice on the same item.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

''' <summary>
''' Active Record object which wraps the P_PessoalNaoExportaSIGA table.
''' </summary>
<Serializable()> _
Public Class PessoalNaoExportaSIGA
    Inherits ActiveRecord(Of PessoalNaoExportaSIGA)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates a blank record. The schema is ensured first, then SetDefaults fills the column
    ''' defaults, and MarkNew makes a later Save insert the record.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With False, only the schema is set up and the record is marked new, so no defaults are
    ''' applied, unlike the parameterless constructor. With True, ForceDefaults applies the defaults
    ''' before MarkNew.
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
    ''' Sets defaults, then LoadByKey fills the record from the row whose primary key equals keyID.
    ''' The record is not marked new here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Same order as the key constructor: schema, then defaults, then LoadByParam with the given
    ''' column name and value.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, so the shared schema exists before any column value is
    ''' read or set.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub


#End Region

#Region "Schema Accessor"

    ''' <summary>
    ''' BaseSchema is shared by the type, so the first access from any caller builds it. Later
    ''' accesses return the same table object.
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
    ''' Guarded by IsSchemaInitialized, so the schema is built and registered only once. The order
    ''' of the Columns.Add calls fixes the indexes used by the typed column properties, from 0 for
    ''' the key to 11 for DeletedBy. Adding or reordering a column shifts those indexes.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table
            ' The provider name here must match the one used when the schema is registered below,
            ' so both point at the same data service.
            schema = New TableSchema.Table("P_PessoalNaoExportaSIGA", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            schema.Columns = New TableSchema.TableColumnCollection
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkPessoalNaoExportaSiga As New TableSchema.TableColumn(schema)
            colvarPkPessoalNaoExportaSiga.ColumnName = "PK_PessoalNaoExportaSiga"
            colvarPkPessoalNaoExportaSiga.DataType = DbType.Int32
            colvarPkPessoalNaoExportaSiga.MaxLength = 0
            ' The database generates the key, so Insert never sets it and Update must supply it.
            colvarPkPessoalNaoExportaSiga.AutoIncrement = True
            colvarPkPessoalNaoExportaSiga.IsNullable = False
            colvarPkPessoalNaoExportaSiga.IsPrimaryKey = True
            colvarPkPessoalNaoExportaSiga.IsForeignKey = False
            colvarPkPessoalNaoExportaSiga.IsReadOnly = False
            schema.Columns.Add(colvarPkPessoalNaoExportaSiga)

            Dim colvarFkPessoal As New TableSchema.TableColumn(schema)
            colvarFkPessoal.ColumnName = "FK_Pessoal"
            colvarFkPessoal.DataType = DbType.Int32
            colvarFkPessoal.MaxLength = 0
            colvarFkPessoal.AutoIncrement = False
            colvarFkPessoal.IsNullable = True
            colvarFkPessoal.IsPrimaryKey = False
            colvarFkPessoal.IsForeignKey = False
            colvarFkPessoal.IsReadOnly = False
            schema.Columns.Add(colvarFkPessoal)

            Dim colvarFkDocente As New TableSchema.TableColumn(schema)
            colvarFkDocente.ColumnName = "FK_Docente"
            colvarFkDocente.DataType = DbType.Int32
            colvarFkDocente.MaxLength = 0
            colvarFkDocente.AutoIncrement = False
            colvarFkDocente.IsNullable = True
            colvarFkDocente.IsPrimaryKey = False
            colvarFkDocente.IsForeignKey = False
            colvarFkDocente.IsReadOnly = False
            schema.Columns.Add(colvarFkDocente)

            Dim colvarNif As New TableSchema.TableColumn(schema)
            colvarNif.ColumnName = "NIF"
            ' NIF is non-Unicode text of at most 50 characters. Nome allows 255 and the user name
            ' columns allow 250.
            colvarNif.DataType = DbType.AnsiString
            colvarNif.MaxLength = 50
            colvarNif.AutoIncrement = False
            colvarNif.IsNullable = True
            colvarNif.IsPrimaryKey = False
            colvarNif.IsForeignKey = False
            colvarNif.IsReadOnly = False
            schema.Columns.Add(colvarNif)

            Dim colvarProcesso As New TableSchema.TableColumn(schema)
            colvarProcesso.ColumnName = "Processo"
            colvarProcesso.DataType = DbType.Int32
            colvarProcesso.MaxLength = 0
            colvarProcesso.AutoIncrement = False
            colvarProcesso.IsNullable = True
            colvarProcesso.IsPrimaryKey = False
            colvarProcesso.IsForeignKey = False
            colvarProcesso.IsReadOnly = False
            schema.Columns.Add(colvarProcesso)

            Dim colvarNome As New TableSchema.TableColumn(schema)
            colvarNome.ColumnName = "Nome"
            colvarNome.DataType = DbType.AnsiString
            colvarNome.MaxLength = 255
            colvarNome.AutoIncrement = False
            colvarNome.IsNullable = True
            colvarNome.IsPrimaryKey = False
            colvarNome.IsForeignKey = False
            colvarNome.IsReadOnly = False
            schema.Columns.Add(colvarNome)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schema.Columns.Add(colvarDeletedBy)

            ' BaseSchema is assigned before the schema is registered with the provider, so Schema
            ' returns this table from now on. The registration lets queries against the provider
            ' find the table by name.
            BaseSchema = schema
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("P_PessoalNaoExportaSIGA", schema)
        End If
    End Sub


    ''' <summary>
    ''' Reading Schema here ensures the schema exists even if no record of this type has been
    ''' constructed yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' Each property reads and writes the base record by the column name in Columns. The
    ''' XmlAttribute names set how the value appears in XML serialization.
    ''' </summary>
    <XmlAttribute("Pk_PessoalNaoExportaSiga")> _
    Public Property Pk_PessoalNaoExportaSiga() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_PessoalNaoExportaSiga)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_PessoalNaoExportaSiga, value)
        End Set
    End Property

    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Integer
        Get
            ' A null FK_Pessoal reads as 0, so 0 cannot be told apart from null here; use
            ' Fk_PessoalHasValue for that. Setting any Integer, including 0, stores a value, never
            ' null.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Pessoal), 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_PessoalHasValue() As Boolean
        Get
            ' True only when the column holds a value.
            If GetColumnValue(Of Integer?)(Columns.Fk_Pessoal).HasValue Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            ' False sets the column to null. True writes 0 only when the column is currently null
            ' and otherwise keeps the stored value, so a stored 12 stays 12.
            Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            If Not value Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf value AndAlso Not tmp.HasValue Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End Set
    End Property
    <XmlAttribute("Fk_Docente")> _
    Public Property Fk_Docente() As Integer
        Get
            ' Same null-reads-as-0 rule as Fk_Pessoal.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Docente), 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Docente, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_DocenteHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Docente).HasValue Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as Fk_PessoalHasValue: False sets null, and True writes 0 only over a
            ' null.
            Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Docente)
            If Not value Then
                SetColumnValue(Columns.Fk_Docente, Nothing)
            ElseIf value AndAlso Not tmp.HasValue Then
                SetColumnValue(Columns.Fk_Docente, 0)
            End If
        End Set
    End Property
    <XmlAttribute("Nif")> _
    Public Property Nif() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nif)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nif, value)
        End Set
    End Property

    <XmlAttribute("Processo")> _
    Public Property Processo() As Integer
        Get
            ' A null Processo reads as 0, and ProcessoHasValue distinguishes the two cases.
            Return If(GetColumnValue(Of Integer?)(Columns.Processo), 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Processo, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ProcessoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Processo).HasValue Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            ' False sets the column to null. True writes 0 only if the column was null.
            Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.Processo)
            If Not value Then
                SetColumnValue(Columns.Processo, Nothing)
            ElseIf value AndAlso Not tmp.HasValue Then
                SetColumnValue(Columns.Processo, 0)
            End If
        End Set
    End Property
    <XmlAttribute("Nome")> _
    Public Property Nome() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nome)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nome, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null CreatedOn reads as 1900-01-01, so that date also stands for "no value" here.
            ' CreatedOnHasValue tells the two cases apart.
            Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            ' False sets the column to null. True writes 1900-01-01 only if the column was null
            ' and otherwise keeps the existing date.
            Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value AndAlso Not tmp.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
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
            ' A null ModifiedOn reads as 1900-01-01, the same fallback as CreatedOn.
            Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as CreatedOnHasValue, with 1900-01-01 written only over a null.
            Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value AndAlso Not tmp.HasValue Then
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

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            ' A null DeletedOn reads as 1900-01-01. Use DeletedOnHasValue to know whether a delete
            ' time is actually stored.
            Return If(GetColumnValue(Of DateTime?)(Columns.DeletedOn), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as CreatedOnHasValue: False sets null, and True writes 1900-01-01 only
            ' over a null.
            Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value AndAlso Not tmp.HasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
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

#Region "ForeignKey Properties"


#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' The index matches the order of the Columns.Add calls in GetTableSchema. Reading Schema also
    ''' builds the schema if needed.
    ''' </summary>
    Public Shared ReadOnly Property Pk_PessoalNaoExportaSigaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DocenteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property ProcessoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 10 is DeletedOn, the eleventh column added.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' These names are the keys for GetColumnValue and SetColumnValue. They must match the
    ''' ColumnName values in GetTableSchema exactly as written, for example "NIF" in capitals
    ''' against the Nif property.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member. This field meets
        ''' that rule and holds nothing.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_PessoalNaoExportaSiga As String = "PK_PessoalNaoExportaSiga"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared Fk_Docente As String = "FK_Docente"
        Public Shared Nif As String = "NIF"
        Public Shared Processo As String = "Processo"
        Public Shared Nome As String = "Nome"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"


    End Structure
#End Region

#Region "Update PK Collections"


#End Region

#Region "Deep Save"


#End Region

#Region "Insert Overrides"

    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Overloads Shared Sub Insert(ByVal varFk_Pessoal As Integer, ByVal varFk_Docente As Integer, ByVal varNif As String, ByVal varProcesso As Integer, ByVal varNome As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' Uses the parameterless constructor, so defaults are applied and the record is marked
        ' new. Every non-key column is then assigned. Because the parameters are non-nullable,
        ' nullable columns always receive a value. For example, passing 0 for varFk_Pessoal stores
        ' 0 rather than null.
        Dim item As New PessoalNaoExportaSIGA()
        item.Fk_Pessoal = varFk_Pessoal
        item.Fk_Docente = varFk_Docente
        item.Nif = varNif
        item.Processo = varProcesso
        item.Nome = varNome
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy


        ' The user name given to Save comes from the web request when one exists, otherwise from
        ' the thread's principal. This lets the call also run outside a web request.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Overloads Shared Sub Update(ByVal varPk_PessoalNaoExportaSiga As Integer, ByVal varFk_Pessoal As Integer, ByVal varFk_Docente As Integer, ByVal varNif As String, ByVal varProcesso As Integer, ByVal varNome As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' Builds a new record instead of loading the row, so every column, including the audit
        ' columns, is overwritten with the values passed in.
        Dim item As New PessoalNaoExportaSIGA()
        item.Pk_PessoalNaoExportaSiga = varPk_PessoalNaoExportaSiga
        item.Fk_Pessoal = varFk_Pessoal
        item.Fk_Docente = varFk_Docente
        item.Nif = varNif
        item.Processo = varProcesso
        item.Nome = varNome
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' Clearing IsNew makes Save update the row identified by varPk_PessoalNaoExportaSiga.
        ' Without it, the constructor's MarkNew would make Save insert a new row.
        item.IsNew = False


        ' The user name is chosen the same way as in Insert: the web request when present,
        ' otherwise the thread's principal.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region




End Class

End Namespace
