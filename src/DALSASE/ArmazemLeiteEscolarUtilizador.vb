' Maps one row of the D_ArmazemLeiteEscolarUtilizador table, in schema dbo of the
' SubSonicProviderGallerex provider, onto a SubSonic ActiveRecord with seven columns. Every
' constructor and every static accessor first reaches GetTableSchema through SetSQLProps. That
' builds the column list once, stores it in BaseSchema and registers it with the provider.
' Properties then read and write column values by the names held in the Columns structure.
' Nullable Integer and DateTime columns read as 0 or 1 January 1900 when null, and each has a
' HasValue companion. The static Insert and Update build a record from their arguments and save it
' under the current web or thread user name.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_ArmazemLeiteEscolarUtilizador table.
    ''' </summary>
    <Serializable()>
    Public Class ArmazemLeiteEscolarUtilizador
        Inherits ActiveRecord(Of ArmazemLeiteEscolarUtilizador)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds a blank record and marks it new. The schema call comes first here and in every
        ''' other constructor, so the table definition exists before the base-class default and
        ''' state calls that follow.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' This variant never calls SetDefaults. With True it applies ForceDefaults instead, and
        ''' with False it applies neither before marking the record new.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Called by the parameterless, key and column-value constructors; the Boolean constructor
        ''' bypasses it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value after defaults are applied. Unlike the
        ''' parameterless constructor, it does not call MarkNew, so the record's state is left to
        ''' LoadByKey.
        ''' </summary>
        Public Sub New(keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by an arbitrary column, for example columnName Columns.Fk_Armazem with columnValue
        ''' 7. Pass one of the database names held in Columns.
        ''' </summary>
        Public Sub New(columnName As String, columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point used by each constructor and by Schema; it only forwards to
        ''' GetTableSchema, where the one-time work happens.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Builds the schema on first read if no instance has done so yet, so CreateQuery and the
        ''' typed column properties can be used before any record is created.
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
            ' This guard makes the build run once for the type; later constructor calls skip
            ' straight past it and reuse BaseSchema.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tblSchema As New TableSchema.Table("D_ArmazemLeiteEscolarUtilizador", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' The collection must exist before the Add calls below. The order of those calls
                ' fixes each column's index, which the typed column properties read by position: 0
                ' for the key up to 6 for ModifiedBy.
                tblSchema.Columns = New TableSchema.TableColumnCollection()
                tblSchema.SchemaName = "dbo"
                'columns

                Dim colvarPk_ArmazemLeiteEscolarUtilizador As New TableSchema.TableColumn(tblSchema)
                ' Auto-increment primary key that cannot be null. Insert leaves it unset for the
                ' database to assign, and Update sets it to identify the row.
                colvarPk_ArmazemLeiteEscolarUtilizador.ColumnName = "PK_ArmazemLeiteEscolarUtilizador"
                colvarPk_ArmazemLeiteEscolarUtilizador.DataType = DbType.Int32
                colvarPk_ArmazemLeiteEscolarUtilizador.MaxLength = 0
                colvarPk_ArmazemLeiteEscolarUtilizador.AutoIncrement = True
                colvarPk_ArmazemLeiteEscolarUtilizador.IsNullable = False
                colvarPk_ArmazemLeiteEscolarUtilizador.IsPrimaryKey = True
                colvarPk_ArmazemLeiteEscolarUtilizador.IsForeignKey = False
                colvarPk_ArmazemLeiteEscolarUtilizador.IsReadOnly = False

                tblSchema.Columns.Add(colvarPk_ArmazemLeiteEscolarUtilizador)

                Dim colvarFk_Utilizador As New TableSchema.TableColumn(tblSchema)
                ' From here on every column allows null. The matching Integer and DateTime
                ' properties therefore pair a substitute value with a HasValue flag.
                colvarFk_Utilizador.ColumnName = "FK_Utilizador"
                colvarFk_Utilizador.DataType = DbType.Int32
                colvarFk_Utilizador.MaxLength = 0
                colvarFk_Utilizador.AutoIncrement = False
                colvarFk_Utilizador.IsNullable = True
                colvarFk_Utilizador.IsPrimaryKey = False
                colvarFk_Utilizador.IsForeignKey = False
                colvarFk_Utilizador.IsReadOnly = False

                tblSchema.Columns.Add(colvarFk_Utilizador)

                Dim colvarFk_Armazem As New TableSchema.TableColumn(tblSchema)
                colvarFk_Armazem.ColumnName = "FK_Armazem"
                colvarFk_Armazem.DataType = DbType.Int32
                colvarFk_Armazem.MaxLength = 0
                colvarFk_Armazem.AutoIncrement = False
                colvarFk_Armazem.IsNullable = True
                colvarFk_Armazem.IsPrimaryKey = False
                colvarFk_Armazem.IsForeignKey = False
                colvarFk_Armazem.IsReadOnly = False

                tblSchema.Columns.Add(colvarFk_Armazem)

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
                ' AnsiString limited to 50 characters. Numeric and date columns use MaxLength 0,
                ' since a length does not apply to them.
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

                ' The same table object is kept on the class and registered with the
                ' SubSonicProviderGallerex provider under the table name. Queries built from either
                ' source therefore see identical columns.
                BaseSchema = tblSchema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("D_ArmazemLeiteEscolarUtilizador", tblSchema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a SubSonic Query over this table; going through Schema ensures the table
        ''' definition is built first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' XmlAttribute names follow the property spelling, so serialized XML uses Pk_ and Fk_
        ''' rather than the database names PK_ and FK_.
        ''' </summary>
        <XmlAttribute("Pk_ArmazemLeiteEscolarUtilizador")> _
        Public Property Pk_ArmazemLeiteEscolarUtilizador() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_ArmazemLeiteEscolarUtilizador)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_ArmazemLeiteEscolarUtilizador, value)
            End Set
        End Property

        <XmlAttribute("Fk_Utilizador")> _
        Public Property Fk_Utilizador() As Integer
            Get
                ' A null column reads as 0, so this property alone cannot tell null from a stored
                ' 0; Fk_UtilizadorHasValue makes that distinction.
                Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Utilizador)
                If (Not tmp.HasValue) Then
                    Return 0
                Else
                    Return tmp.Value
                End If
            End Get
            Set(value As Integer)
                ' Any assignment, including 0, makes the column non-null. In this class, only
                ' setting Fk_UtilizadorHasValue to False writes null back.
                SetColumnValue(Columns.Fk_Utilizador, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag out of XML. A null column is therefore written by Fk_Utilizador
        ''' as 0 and comes back from deserialization as a stored 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_UtilizadorHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Utilizador).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' False writes null whatever the current value. True writes 0 only when the column
                ' is null, keeping any existing value. Example: null then True gives 0 with
                ' HasValue True; 42 then True stays 42.
                Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Utilizador)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_Utilizador, Nothing)
                ElseIf (value And (Not tmp.HasValue)) Then
                    SetColumnValue(Columns.Fk_Utilizador, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Armazem")> _
        Public Property Fk_Armazem() As Integer
            Get
                Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Armazem)
                If (Not tmp.HasValue) Then
                    Return 0
                Else
                    Return tmp.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Armazem, value)
            End Set
        End Property

        ''' <summary>
        ''' Same rule as Fk_UtilizadorHasValue, applied to FK_Armazem: False clears to null, and
        ''' True fills in 0 only if the column is currently null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ArmazemHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Armazem).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Armazem)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_Armazem, Nothing)
                ElseIf (value And (Not tmp.HasValue)) Then
                    SetColumnValue(Columns.Fk_Armazem, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A null date reads as 1 January 1900, a value a stored row could also hold;
                ' CreatedOnHasValue is the test for null.
                Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If (Not tmp.HasValue) Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return tmp.Value
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If (Not value) Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf (value And (Not tmp.HasValue)) Then
                    ' The placeholder written here equals the getter's null substitute, so
                    ' CreatedOn reads 1900-01-01 both before and after the flag is set; only
                    ' HasValue changes from False to True.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String column with no HasValue companion; whatever GetColumnValue returns for it is
        ''' passed through unchanged.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' Same 1900-01-01 substitute as CreatedOn, so the two dates behave alike when
                ' null.
                Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If (Not tmp.HasValue) Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return tmp.Value
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If (Not value) Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf (value And (Not tmp.HasValue)) Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region

#Region "Inserts and Saves"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(varFk_Utilizador As Integer, varFk_Armazem As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            ' The parameterless constructor marks the item new, so the Save below inserts it, and
            ' the key column is left for the database to fill. Each Integer and DateTime column
            ' receives a value, so none of those four is left null in the record.
            Dim item As New ArmazemLeiteEscolarUtilizador()

            item.Fk_Utilizador = varFk_Utilizador
            item.Fk_Armazem = varFk_Armazem
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' The user name handed to Save comes from the web request's user when an HTTP context
            ' exists, otherwise from the thread's current principal. This lets the same method run
            ' inside and outside ASP.NET.
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(varPk_ArmazemLeiteEscolarUtilizador As Integer, varFk_Utilizador As Integer, varFk_Armazem As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            ' Builds the record from the arguments alone rather than loading the row. Every column
            ' value therefore has to come from the caller, including ones meant to stay unchanged.
            Dim item As New ArmazemLeiteEscolarUtilizador()

            item.Pk_ArmazemLeiteEscolarUtilizador = varPk_ArmazemLeiteEscolarUtilizador
            item.Fk_Utilizador = varFk_Utilizador
            item.Fk_Armazem = varFk_Armazem
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' Clearing IsNew after the constructor's MarkNew makes the Save below target the
            ' existing row whose key was set above, instead of inserting a new one as Insert does.
            item.IsNew = False
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' The typed column properties return schema entries by position, matching the Add order in
        ''' GetTableSchema. Reordering those Add calls would make these return a different column.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ArmazemLeiteEscolarUtilizadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_UtilizadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ArmazemColumn() As TableSchema.TableColumn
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

#Region "Columns Struct"

        ''' <summary>
        ''' Holds the database column names used by every property getter and setter here, and by
        ''' callers of the column-value constructor.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' Visual Basic requires a Structure to declare at least one instance member; this
            ''' field meets that rule, and only the Shared fields carry data.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' Values are the database names, with PK_ and FK_ in upper case, differing only in
            ''' case from the property names.
            ''' </summary>
            Public Shared Pk_ArmazemLeiteEscolarUtilizador As String = "PK_ArmazemLeiteEscolarUtilizador"
            Public Shared Fk_Utilizador As String = "FK_Utilizador"
            Public Shared Fk_Armazem As String = "FK_Armazem"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region

    End Class

End Namespace
