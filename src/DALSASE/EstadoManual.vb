' Maps rows of the ME_EstadoManual table to objects and back, through SubSonic's ActiveRecord base
' class. Every constructor first builds or reuses one shared table schema, and the typed
' properties, the column name constants and the positional column accessors all depend on it. Each
' property reads and writes through the base class's column store, keyed by the names in Columns.
' Nullable database columns are shown as plain values with placeholder fallbacks, and a companion
' HasValue property tells a real value apart from an empty one. Insert and Update fill every
' column from their arguments, then save under the current user's name.
Option Strict Off
Imports System
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALSASE

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the ME_EstadoManual table.
    ''' </summary>
    <Serializable()> _
    Public Class EstadoManual
        Inherits ActiveRecord(Of EstadoManual)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Applies code-side defaults and marks the record as new, so a later Save inserts a row;
        ''' Insert relies on this.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Skips SetDefaults entirely and calls ForceDefaults only when the flag is True, so with
        ''' False the columns are left as the base class leaves them; the record is still marked
        ''' new.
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
        ''' Defaults are applied first and then overwritten by the loaded row; unlike the
        ''' parameterless constructor, this does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by one column and value; columnName should come from Columns so it matches a
        ''' ColumnName registered in the schema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Each constructor calls this before touching any column, so the schema exists before any
        ''' value is read or written.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema lazily, so shared callers such as CreateQuery and the column accessors
        ''' work before any instance exists.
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
        ''' Runs its body only while IsSchemaInitialized is False, so the column list is built once
        ''' per type. Columns are added in a fixed order (key, Descricao, Activo, CreatedOn,
        ''' CreatedBy, ModifiedOn, ModifiedBy), and the positional accessors at the end of the class
        ''' depend on that order.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("ME_EstadoManual", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_EstadoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_EstadoManual.ColumnName = "PK_EstadoManual"
                colvarPk_EstadoManual.DataType = DbType.Int32
                colvarPk_EstadoManual.MaxLength = 0
                ' The database generates the key, which is why Insert never assigns
                ' Pk_EstadoManual.
                colvarPk_EstadoManual.AutoIncrement = True
                colvarPk_EstadoManual.IsNullable = False
                colvarPk_EstadoManual.IsPrimaryKey = True
                colvarPk_EstadoManual.IsForeignKey = False
                colvarPk_EstadoManual.IsReadOnly = False
                schema.Columns.Add(colvarPk_EstadoManual)

                Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDescricao.ColumnName = "Descricao"
                ' AnsiString with MaxLength 100 describes a non-Unicode column; CreatedBy and
                ' ModifiedBy are declared the same way with a limit of 50.
                colvarDescricao.DataType = DbType.AnsiString
                colvarDescricao.MaxLength = 100
                colvarDescricao.AutoIncrement = False
                colvarDescricao.IsNullable = True
                colvarDescricao.IsPrimaryKey = False
                colvarDescricao.IsForeignKey = False
                colvarDescricao.IsReadOnly = False
                schema.Columns.Add(colvarDescricao)

                Dim colvarActivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarActivo.ColumnName = "Activo"
                colvarActivo.DataType = DbType.Boolean
                colvarActivo.MaxLength = 0
                colvarActivo.AutoIncrement = False
                colvarActivo.IsNullable = True
                colvarActivo.IsPrimaryKey = False
                colvarActivo.IsForeignKey = False
                colvarActivo.IsReadOnly = False
                schema.Columns.Add(colvarActivo)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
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
                colvarCreatedBy.MaxLength = 50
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
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                ' Stores the schema for Schema and then registers it with the provider under the
                ' table name, so queries built later can resolve the table.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("ME_EstadoManual", schema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a query over this table, with Schema making sure the schema is built first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"
        <XmlAttribute("Pk_EstadoManual")> _
        Public Property Pk_EstadoManual() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_EstadoManual)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_EstadoManual, value)
            End Set
        End Property

        <XmlAttribute("Descricao")> _
        Public Property Descricao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Descricao, value)
            End Set
        End Property

        ''' <summary>
        ''' A NULL Activo reads as False, so the getter alone cannot tell NULL from False; use
        ''' ActivoHasValue to check.
        ''' </summary>
        <XmlAttribute("Activo")> _
        Public Property Activo() As Boolean
            Get
                Dim tmpValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo)
                If Not tmpValue.HasValue Then
                    Return False
                Else
                    Return tmpValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Activo, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ActivoHasValue() As Boolean
            Get
                ' True only when the stored value is not NULL, whatever the flag itself holds.
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting False clears the column to NULL. Setting True stores False only if the
                ' column was NULL, and leaves an existing True or False unchanged.
                Dim tmpValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo)
                If Not value Then
                    SetColumnValue(Columns.Activo, Nothing)
                Else
                    If (value) And (Not tmpValue.HasValue) Then
                        SetColumnValue(Columns.Activo, False)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A NULL CreatedOn reads as the placeholder date built here, so callers must check
                ' CreatedOnHasValue rather than compare against that date. ModifiedOn follows the
                ' same rule.
                Dim tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not tmpValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return tmpValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Example: if CreatedOn is NULL, setting this to True stores the placeholder date
                ' and the getter then reports True; if a real date is already stored, True changes
                ' nothing; False always sets NULL.
                Dim tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else
                    If (value) And (Not tmpValue.HasValue) Then
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                    End If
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
                Dim tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not tmpValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return tmpValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Same rule as CreatedOnHasValue: False clears ModifiedOn to NULL, and True stores
                ' the placeholder date only when the column is empty.
                Dim tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else
                    If (value) And (Not tmpValue.HasValue) Then
                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                    End If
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

        ''' <summary>
        ''' Builds a new record through the parameterless constructor, so it is marked new and saved
        ''' as an insert. Activo and both dates are typed as non-nullable, so this path can never
        ''' store NULL in those columns.
        ''' </summary>
        Public Shared Sub Insert(ByVal varDescricao As String, ByVal varActivo As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New EstadoManual()

            item.Descricao = varDescricao

            item.Activo = varActivo

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Outside a web request HttpContext.Current is Nothing, so the saving user's name
            ' comes from the thread's principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Builds a fresh object instead of loading the row, so every column, including CreatedOn
        ''' and CreatedBy, is overwritten with the arguments given; callers must pass the existing
        ''' values for any column they want to keep.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_EstadoManual As Integer, ByVal varDescricao As String, ByVal varActivo As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New EstadoManual()

            item.Pk_EstadoManual = varPk_EstadoManual

            item.Descricao = varDescricao

            item.Activo = varActivo

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Clearing IsNew after the fields are set makes Save treat the object as an existing
            ' row, identified by varPk_EstadoManual, and not as a new one.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#Region "Columns Struct"
        ''' <summary>
        ''' These strings are the keys given to GetColumnValue and SetColumnValue, and each must
        ''' equal a ColumnName in the schema; note that Pk_EstadoManual maps to "PK_EstadoManual",
        ''' with different casing.
        ''' </summary>
        Public Structure Columns

            Dim x As Integer
            Public Shared Pk_EstadoManual As String = "PK_EstadoManual"
            Public Shared Descricao As String = "Descricao"
            Public Shared Activo As String = "Activo"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region

#Region "Columns Properties"
    ''' <summary>
    ''' These accessors use the position in the column collection, not the name, so index 0 is valid
    ''' only while the key column is added first in GetTableSchema; reordering the additions there
    ''' changes which column each accessor returns.
    ''' </summary>
    Public Shared ReadOnly Property Pk_EstadoManualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property ActivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
#End Region

    End Class
End Namespace
