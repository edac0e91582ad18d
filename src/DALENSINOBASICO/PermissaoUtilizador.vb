' Maps the dbo.C_PermissaoUtilizador table of the "SubSonicProviderEnsinoBasico" provider onto a
' SubSonic ActiveRecord, one row per instance. Each constructor first builds the shared table
' schema through SetSQLProps, so column metadata exists before defaults are applied, a row is
' loaded or a property is read. Typed properties read and write values through the column names in
' the Columns structure. For nullable columns they turn a database null into a fallback value and
' expose a companion HasValue flag. The shared Insert and Update helpers fill a fresh instance and
' save it under the name of the current web user, or of the thread principal outside a web
' request.
#Region " Namespaces "
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web
Imports System.Threading
#End Region

Namespace LorroTix.DALENSINOBASICO

#Region " Class PermissaoUtilizador "

    ''' <summary>
    ''' One instance holds one row. ActiveRecord supplies loading, change tracking and Save, while
    ''' this class supplies the table schema and the typed accessors that work on it.
    ''' </summary>
    <Serializable()> _
    Public Class PermissaoUtilizador
        Inherits ActiveRecord(Of PermissaoUtilizador)

#Region " Constructors "

        ''' <summary>
        ''' Order matters here: the schema must exist before SetDefaults can fill the columns, and
        ''' MarkNew then flags the record so that Save performs an insert rather than an update.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub


        ''' <summary>
        ''' When useDatabaseDefaults is True, ForceDefaults applies the defaults instead of
        ''' SetDefaults. When it is False, neither default routine runs, so the columns keep
        ''' whatever the base class starts them with. Either way the record is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Used by the parameterless, key and column constructors, but not by the Boolean one,
        ''' which chooses its own default handling.
        ''' </summary>
        Private Sub InitSetDefaults()

            SetDefaults()

        End Sub

        ''' <summary>
        ''' Defaults are set first and then overwritten by the row loaded for keyID, which is
        ''' matched against the primary key column PK_PermissaoUtilizador. The record is not marked
        ''' new here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName is compared against the table's column names, so it should be one of the
        ''' strings in the Columns structure, such as Columns.Fk_Utilizador.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region " Schema and Query Accessor "

        ''' <summary>
        ''' Shared so that static members such as Schema can build the table metadata before any
        ''' instance exists. The actual work is guarded in GetTableSchema, so repeated calls from
        ''' every constructor do not rebuild it.
        ''' </summary>
        Protected Shared Sub SetSQLProps()

            GetTableSchema()

        End Sub

        ''' <summary>
        ''' Lazy accessor: the first read builds the schema, and later reads return the cached
        ''' BaseSchema. CreateQuery and the typed column properties depend on this to work without
        ''' an instance.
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
        ''' Builds the column metadata once, guarded by IsSchemaInitialized, and then registers it
        ''' with the provider under the table name. The order of the Columns.Add calls fixes the
        ''' positions that the typed column properties read (0 through 7), so inserting or
        ''' reordering a column here shifts every index below.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("C_PermissaoUtilizador", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkPermissaoUtilizador As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Identity key: it is auto-incremented and not nullable, so the database assigns
                ' it on insert. The Insert helper therefore never sets it, while Update must
                ' supply it to find the row.
                colvarPkPermissaoUtilizador.ColumnName = "PK_PermissaoUtilizador"
                colvarPkPermissaoUtilizador.DataType = DbType.Int32
                colvarPkPermissaoUtilizador.MaxLength = 0
                colvarPkPermissaoUtilizador.AutoIncrement = True
                colvarPkPermissaoUtilizador.IsNullable = False
                colvarPkPermissaoUtilizador.IsPrimaryKey = True
                colvarPkPermissaoUtilizador.IsForeignKey = False
                colvarPkPermissaoUtilizador.IsReadOnly = False

                schema.Columns.Add(colvarPkPermissaoUtilizador)

                ' This column is declared with IsForeignKey False, so the schema carries no
                ' relation metadata for it, and it is nullable.
                Dim colvarFKUtilizador As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFKUtilizador.ColumnName = "FK_Utilizador"
                colvarFKUtilizador.DataType = DbType.Int32
                colvarFKUtilizador.MaxLength = 0
                colvarFKUtilizador.AutoIncrement = False
                colvarFKUtilizador.IsNullable = True
                colvarFKUtilizador.IsPrimaryKey = False
                colvarFKUtilizador.IsForeignKey = False
                colvarFKUtilizador.IsReadOnly = False

                schema.Columns.Add(colvarFKUtilizador)

                Dim colvarEncerrarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarEncerrarAnoLectivo.ColumnName = "EncerrarAnoLectivo"
                colvarEncerrarAnoLectivo.DataType = DbType.Boolean
                colvarEncerrarAnoLectivo.MaxLength = 0
                colvarEncerrarAnoLectivo.AutoIncrement = False
                colvarEncerrarAnoLectivo.IsNullable = True
                colvarEncerrarAnoLectivo.IsPrimaryKey = False
                colvarEncerrarAnoLectivo.IsForeignKey = False
                colvarEncerrarAnoLectivo.IsReadOnly = False

                schema.Columns.Add(colvarEncerrarAnoLectivo)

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
                ' AnsiString with MaxLength 50 describes a non-Unicode column of up to 50
                ' characters. ModifiedBy below uses the same shape.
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

                Dim colvarCriarUtilizadores As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCriarUtilizadores.ColumnName = "CriarUtilizadores"
                colvarCriarUtilizadores.DataType = DbType.Boolean
                colvarCriarUtilizadores.MaxLength = 0
                colvarCriarUtilizadores.AutoIncrement = False
                colvarCriarUtilizadores.IsNullable = True
                colvarCriarUtilizadores.IsPrimaryKey = False
                colvarCriarUtilizadores.IsForeignKey = False
                colvarCriarUtilizadores.IsReadOnly = False

                schema.Columns.Add(colvarCriarUtilizadores)

                ' BaseSchema is assigned before the provider registration. Schema checks
                ' BaseSchema to decide whether a build is needed.
                BaseSchema = schema
                ' add this schema to the provider
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_PermissaoUtilizador", schema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a SubSonic Query over this table. It goes through Schema, so it works even if no
        ''' PermissaoUtilizador has been constructed yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region " Mapped Properties "

        ''' <summary>
        ''' The key column is not nullable, so it is read as a plain Integer with no HasValue
        ''' companion.
        ''' </summary>
        <XmlAttribute("Pk_PermissaoUtilizador")> _
        Public Property Pk_PermissaoUtilizador() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_PermissaoUtilizador)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_PermissaoUtilizador, value)
            End Set
        End Property

        ''' <summary>
        ''' A database null reads as 0, so a null and a stored 0 look the same here. Use
        ''' Fk_UtilizadorHasValue to tell them apart.
        ''' </summary>
        <XmlAttribute("Fk_Utilizador")> _
        Public Property Fk_Utilizador() As Integer
            Get
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Utilizador)
                If result.HasValue() Then
                    Return result.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Utilizador, value)
            End Set
        End Property

        ''' <summary>
        ''' The getter reports whether the column is non-null. Setting False writes a null. Setting
        ''' True writes 0 only if the column is currently null; otherwise the existing value is
        ''' kept. For example, null then True gives 0, while 42 then True stays 42.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_UtilizadorHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Utilizador).HasValue() Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Utilizador)
                If Not value Then
                    SetColumnValue(Columns.Fk_Utilizador, Nothing)
                ElseIf value And Not result.HasValue() Then
                    SetColumnValue(Columns.Fk_Utilizador, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null reads as False, the same as a stored False. EncerrarAnoLectivoHasValue
        ''' distinguishes the two cases.
        ''' </summary>
        <XmlAttribute("EncerrarAnoLectivo")> _
        Public Property EncerrarAnoLectivo() As Boolean
            Get
                Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.EncerrarAnoLectivo)
                If result.HasValue() Then
                    Return result.Value
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.EncerrarAnoLectivo, value)
            End Set
        End Property

        ''' <summary>
        ''' Same rules as Fk_UtilizadorHasValue: False nulls the column, and True on a null column
        ''' stores False while leaving an existing value untouched.
        ''' </summary>
        <XmlIgnore()> _
        Public Property EncerrarAnoLectivoHasValue() As Boolean
            Get
                If GetColumnValue(Of Boolean?)(Columns.EncerrarAnoLectivo).HasValue() Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.EncerrarAnoLectivo)
                If Not value Then
                    SetColumnValue(Columns.EncerrarAnoLectivo, Nothing)
                ElseIf value And Not result.HasValue() Then
                    SetColumnValue(Columns.EncerrarAnoLectivo, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null reads as the fixed fallback DateTime built in the Else branch, not as
        ''' DateTime.MinValue. Callers comparing against a sentinel must use that same value, or
        ''' check CreatedOnHasValue instead.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If result.HasValue() Then
                    Return result.Value
                Else
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores the same fallback DateTime the getter returns.
        ''' After that, the getter returns the same value, but HasValue reports True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue() Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not result.HasValue() Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Strings carry null directly, so there is no HasValue companion, and the getter may
        ''' return Nothing.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Reads a null as the same fallback DateTime that CreatedOn uses. ModifiedOnHasValue below
        ''' distinguishes a null from a stored value.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If result.HasValue() Then
                    Return result.Value
                Else
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' False nulls the column. True on a null column stores the fallback DateTime and keeps any
        ''' existing value otherwise.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue() Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not result.HasValue() Then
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

        ''' <summary>
        ''' A null reads as False. CriarUtilizadoresHasValue tells a stored False from a null.
        ''' </summary>
        <XmlAttribute("CriarUtilizadores")> _
        Public Property CriarUtilizadores() As Boolean
            Get
                Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.CriarUtilizadores)
                If result.HasValue() Then
                    Return result.Value
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.CriarUtilizadores, value)
            End Set
        End Property

        ''' <summary>
        ''' False nulls the column. True on a null column stores False and keeps any existing value
        ''' otherwise.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CriarUtilizadoresHasValue() As Boolean
            Get
                If GetColumnValue(Of Boolean?)(Columns.CriarUtilizadores).HasValue() Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.CriarUtilizadores)
                If Not value Then
                    SetColumnValue(Columns.CriarUtilizadores, Nothing)
                ElseIf value And Not result.HasValue() Then
                    SetColumnValue(Columns.CriarUtilizadores, False)
                End If
            End Set
        End Property

#End Region

#Region " Methods "

#Region " Insert<T> Overloads "

        ''' <summary>
        ''' Creates a new record and leaves the identity key to the database. Because every
        ''' parameter is a non-nullable value, this helper always writes a value into each nullable
        ''' column and never a null. The caller supplies the audit fields itself.
        ''' </summary>
        Public Overloads Shared Sub Insert(ByVal varFk_Utilizador As Integer, ByVal varEncerrarAnoLectivo As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varCriarUtilizadores As Boolean)
            Dim item As PermissaoUtilizador = New PermissaoUtilizador()

            item.Fk_Utilizador = varFk_Utilizador

            item.EncerrarAnoLectivo = varEncerrarAnoLectivo

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.CriarUtilizadores = varCriarUtilizadores

            ' HttpContext.Current is Nothing outside an ASP.NET request, so the thread principal's
            ' name is passed to Save instead.
            If (HttpContext.Current IsNot Nothing) Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region " Update<T> Overloads "

        ''' <summary>
        ''' Builds a fresh instance instead of loading the row. Every column, including CreatedOn
        ''' and CreatedBy, is therefore overwritten with the given values for the row whose key is
        ''' varPk_PermissaoUtilizador.
        ''' </summary>
        Public Overloads Shared Sub Update(ByVal varPk_PermissaoUtilizador As Integer, ByVal varFk_Utilizador As Integer, ByVal varEncerrarAnoLectivo As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varCriarUtilizadores As Boolean)
            Dim item As PermissaoUtilizador = New PermissaoUtilizador()

            item.Pk_PermissaoUtilizador = varPk_PermissaoUtilizador

            item.Fk_Utilizador = varFk_Utilizador

            item.EncerrarAnoLectivo = varEncerrarAnoLectivo

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.CriarUtilizadores = varCriarUtilizadores

            ' A new instance is marked new by its constructor, and clearing the flag makes Save
            ' issue an update keyed on the primary key. Without this line, Save would attempt an
            ' insert.
            item.IsNew = False

            ' The user name is chosen the same way as in Insert: from the web request when there
            ' is one, otherwise from the thread principal.
            If (HttpContext.Current IsNot Nothing) Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#End Region

#Region " Typed Columns "

        ''' <summary>
        ''' Each typed column property indexes Schema.Columns by position, matching the order of the
        ''' Add calls in GetTableSchema. For example, Columns(4) is CreatedBy, the fifth column
        ''' added.
        ''' </summary>
        Public Shared ReadOnly Property Pk_PermissaoUtilizadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_UtilizadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property EncerrarAnoLectivoColumn() As TableSchema.TableColumn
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

        Public Shared ReadOnly Property CriarUtilizadoresColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' The shared fields hold the database column names that the property accessors pass to
        ''' GetColumnValue and SetColumnValue. Each value must match a ColumnName set in
        ''' GetTableSchema, for example "PK_PermissaoUtilizador" for the key.
        ''' </summary>
        Public Structure Columns

            Dim x As Integer

            Public Shared Pk_PermissaoUtilizador As String = "PK_PermissaoUtilizador"

            Public Shared Fk_Utilizador As String = "FK_Utilizador"

            Public Shared EncerrarAnoLectivo As String = "EncerrarAnoLectivo"

            Public Shared CreatedOn As String = "CreatedOn"

            Public Shared CreatedBy As String = "CreatedBy"

            Public Shared ModifiedOn As String = "ModifiedOn"

            Public Shared ModifiedBy As String = "ModifiedBy"

            Public Shared CriarUtilizadores As String = "CriarUtilizadores"
        End Structure
#End Region

    End Class

#End Region

End Namespace
