' Maps one row of the VencimentosSubResidencia table to an ActiveRecord object. The constructors
' build the shared table schema first, then fill class defaults, force database defaults, or load
' a row by key or by a column value. The schema is built once, kept in BaseSchema and registered
' with the named data provider. Schema, CreateQuery and the positional column accessors rebuild it
' on demand if BaseSchema is still empty. Typed properties read and write through GetColumnValue
' and SetColumnValue, keyed by the names in Columns, and turn database nulls into 0 or a fixed
' fallback date; HasValue companions show and set the null state. Shared Insert and Update fill a
' fresh instance from their arguments and save it under the current user's name.
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the VencimentosSubResidencia table.
    ''' </summary>
    <Serializable()> _
    Partial Public Class VencimentosSubResidencium
        Inherits ActiveRecord(Of VencimentosSubResidencium)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record. The schema is set up first so that column lookups by name
        ''' work, then class defaults are applied, and MarkNew comes last so that a later Save
        ''' treats the record as a new row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is True, ForceDefaults is used in place of the SetDefaults call
        ''' made by the other constructors. When it is False, neither defaults routine is called. In
        ''' both cases the record is still marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Single place the constructors use to apply class-level defaults; it only forwards to
        ''' SetDefaults.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value. Defaults are applied before LoadByKey,
        ''' so the values read from the row replace them. Unlike the two constructors above, this
        ''' one does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row where columnName equals columnValue. Passing a name from the Columns
        ''' structure, such as Columns.ValorFixo, keeps the name in step with the schema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Called by every constructor and by Schema. It only delegates to GetTableSchema, whose
        ''' IsSchemaInitialized check turns repeat calls into a no-op.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Shared way into the table definition. If BaseSchema has not been set yet, it is built
        ''' here on first use, so CreateQuery and the column accessors work before any instance
        ''' exists.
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
        ''' Builds the column list only while IsSchemaInitialized is False. Columns are added in a
        ''' fixed order, and the ...Column accessors further down read them back by position 0 to 9.
        ''' Inserting or reordering a column here therefore shifts every accessor after it.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("VencimentosSubResidencia", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkVencimentoSubResidencia As New TableSchema.TableColumn(schema)
                ' Identity key: AutoIncrement is True and the column is not nullable, so new rows
                ' get their key from the database. This is the key that LoadByKey and Update work
                ' with.
                colvarPkVencimentoSubResidencia.ColumnName = "PK_VencimentoSubResidencia"
                colvarPkVencimentoSubResidencia.DataType = DbType.Int32
                colvarPkVencimentoSubResidencia.MaxLength = 0
                colvarPkVencimentoSubResidencia.AutoIncrement = True
                colvarPkVencimentoSubResidencia.IsNullable = False
                colvarPkVencimentoSubResidencia.IsPrimaryKey = True
                colvarPkVencimentoSubResidencia.IsForeignKey = False
                colvarPkVencimentoSubResidencia.IsReadOnly = False
                schema.Columns.Add(colvarPkVencimentoSubResidencia)

                Dim colvarFkVencimento As New TableSchema.TableColumn(schema)
                ' Nullable integer. IsForeignKey is False here, so this schema declares no
                ' relation for it.
                colvarFkVencimento.ColumnName = "FK_Vencimento"
                colvarFkVencimento.DataType = DbType.Int32
                colvarFkVencimento.MaxLength = 0
                colvarFkVencimento.AutoIncrement = False
                colvarFkVencimento.IsNullable = True
                colvarFkVencimento.IsPrimaryKey = False
                colvarFkVencimento.IsForeignKey = False
                colvarFkVencimento.IsReadOnly = False
                schema.Columns.Add(colvarFkVencimento)

                Dim colvarValorFixo As New TableSchema.TableColumn(schema)
                colvarValorFixo.ColumnName = "ValorFixo"
                ' Both value columns are nullable doubles. Their properties report null as 0, and
                ' the HasValue companions tell the two cases apart.
                colvarValorFixo.DataType = DbType.Double
                colvarValorFixo.MaxLength = 0
                colvarValorFixo.AutoIncrement = False
                colvarValorFixo.IsNullable = True
                colvarValorFixo.IsPrimaryKey = False
                colvarValorFixo.IsForeignKey = False
                colvarValorFixo.IsReadOnly = False
                schema.Columns.Add(colvarValorFixo)

                Dim colvarValorFixoR As New TableSchema.TableColumn(schema)
                colvarValorFixoR.ColumnName = "ValorFixoR"
                colvarValorFixoR.DataType = DbType.Double
                colvarValorFixoR.MaxLength = 0
                colvarValorFixoR.AutoIncrement = False
                colvarValorFixoR.IsNullable = True
                colvarValorFixoR.IsPrimaryKey = False
                colvarValorFixoR.IsForeignKey = False
                colvarValorFixoR.IsReadOnly = False
                schema.Columns.Add(colvarValorFixoR)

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
                ' CreatedBy, ModifiedBy and DeletedBy all use non-Unicode AnsiString with a limit
                ' of 250 characters.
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

                ' BaseSchema is assigned before registration, so from here on Schema returns the
                ' built table without rebuilding it.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosSubResidencia", schema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a query over this table. It reads the Schema property, so the table definition
        ''' is built first if it is missing.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' Read as a plain Integer with no null handling, because the schema marks this column as
        ''' not nullable. It is written as an XML attribute when the object is serialized.
        ''' </summary>
        <XmlAttribute("Pk_VencimentoSubResidencia")> _
        Public Property Pk_VencimentoSubResidencia() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoSubResidencia)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_VencimentoSubResidencia, value)
            End Set
        End Property

        ''' <summary>
        ''' A database null reads back as 0, so 0 here is ambiguous. Check Fk_VencimentoHasValue to
        ''' tell a stored 0 from a null. The setter takes an Integer, so it can never write null.
        ''' </summary>
        <XmlAttribute("Fk_Vencimento")> _
        Public Property Fk_Vencimento() As Integer
            Get
                Dim varFk_Vencimento = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
                If Not varFk_Vencimento.HasValue Then
                    Return 0
                Else
                    Return varFk_Vencimento.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Vencimento, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this helper out of serialization. Reading it reports whether
        ''' FK_Vencimento is non-null. Setting it to False writes null. Setting it to True writes 0
        ''' only when the column is currently null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_VencimentoHasValue() As Boolean
            Get
                Dim varFk_Vencimento = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
                If varFk_Vencimento.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varFk_Vencimento = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
                ' Example: if the column holds 5, setting True keeps 5 and setting False stores
                ' null; if the column is null, setting True stores 0.
                If Not value Then
                    SetColumnValue(Columns.Fk_Vencimento, Nothing)
                ElseIf value And Not varFk_Vencimento.HasValue Then
                    SetColumnValue(Columns.Fk_Vencimento, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 0. The setter takes a Double, so writing through this property always
        ''' stores a non-null value; set ValorFixoHasValue to False to store null.
        ''' </summary>
        <XmlAttribute("ValorFixo")> _
        Public Property ValorFixo() As Double
            Get
                Dim varValorFixo = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo)
                If Not varValorFixo.HasValue Then
                    Return 0
                Else
                    Return varValorFixo.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorFixo, value)
            End Set
        End Property

        ''' <summary>
        ''' Same null switch as Fk_VencimentoHasValue. It uses 0 as the fill value when a null
        ''' ValorFixo is switched to having a value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorFixoHasValue() As Boolean
            Get
                Dim varValorFixo = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo)
                If varValorFixo.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varValorFixo = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo)
                If Not value Then
                    SetColumnValue(Columns.ValorFixo, Nothing)
                ElseIf value And Not varValorFixo.HasValue Then
                    SetColumnValue(Columns.ValorFixo, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null-as-0 read and non-null write as ValorFixo, applied to the ValorFixoR column.
        ''' </summary>
        <XmlAttribute("ValorFixoR")> _
        Public Property ValorFixoR() As Double
            Get
                Dim varValorFixoR = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR)
                If Not varValorFixoR.HasValue Then
                    Return 0
                Else
                    Return varValorFixoR.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorFixoR, value)
            End Set
        End Property

        ''' <summary>
        ''' Null switch for ValorFixoR. Setting True on a null column stores 0, and an existing
        ''' value is left as it is.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorFixoRHasValue() As Boolean
            Get
                Dim varValorFixoR = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR)
                If varValorFixoR.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varValorFixoR = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR)
                If Not value Then
                    SetColumnValue(Columns.ValorFixoR, Nothing)
                ElseIf value And Not varValorFixoR.HasValue Then
                    SetColumnValue(Columns.ValorFixoR, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null date reads as a fixed fallback date built in the getter. A stored value equal to
        ''' that date and a null look the same here, so check CreatedOnHasValue before relying on
        ''' the date.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim varCreatedOn = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not varCreatedOn.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return varCreatedOn.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Switching a null CreatedOn to True stores the same fallback date the getter returns for
        ''' null. After that the date reads the same as before, but HasValue reports True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim varCreatedOn = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If varCreatedOn.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varCreatedOn = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not varCreatedOn.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' The string columns get no fallback value, unlike the numeric and date columns. Whatever
        ''' GetColumnValue returns for a null is passed straight to the caller.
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
        ''' Same fallback-date read as CreatedOn; check ModifiedOnHasValue to tell a real value from
        ''' a null.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim varModifiedOn = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not varModifiedOn.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return varModifiedOn.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Null switch for ModifiedOn. It fills a null column with the same fallback date the
        ''' getter uses.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Dim varModifiedOn = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If varModifiedOn.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varModifiedOn = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not varModifiedOn.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Passed straight through like CreatedBy, with no null substitution.
        ''' </summary>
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
        ''' Same fallback-date read as CreatedOn; check DeletedOnHasValue to tell a real value from
        ''' a null.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim varDeletedOn = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not varDeletedOn.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return varDeletedOn.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Null switch for DeletedOn. It fills a null column with the fallback date, and setting
        ''' False writes null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Dim varDeletedOn = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If varDeletedOn.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varDeletedOn = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not varDeletedOn.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Passed straight through like CreatedBy, with no null substitution.
        ''' </summary>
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


#Region "Shared Finders"

#End Region

#Region "Shared Insert, Update, Delete, and Destroy"

        ''' <summary>
        ''' Creates and saves a new row in one call. The primary key is not a parameter, because the
        ''' database assigns it. All parameters except the strings are non-nullable types, so this
        ''' method cannot leave FK_Vencimento, the value columns or the date columns null. To keep
        ''' any of them null, build an instance and use the HasValue properties instead.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varValorFixo As Double, ByVal varValorFixoR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As New VencimentosSubResidencium()

            item.Fk_Vencimento = varFk_Vencimento
            item.ValorFixo = varValorFixo
            item.ValorFixoR = varValorFixoR
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' Save receives a user name. Under an active web request it comes from the request's
            ' user; otherwise it comes from the current thread's principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites a row by key without reading it first. A fresh instance gets every column
        ''' from the arguments, including the audit columns, so callers must pass the current values
        ''' of any fields they do not mean to change.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_VencimentoSubResidencia As Integer, ByVal varFk_Vencimento As Integer, ByVal varValorFixo As Double, ByVal varValorFixoR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As New VencimentosSubResidencium()

            item.Pk_VencimentoSubResidencia = varPk_VencimentoSubResidencia
            item.Fk_Vencimento = varFk_Vencimento
            item.ValorFixo = varValorFixo
            item.ValorFixoR = varValorFixoR
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' The constructor marked the instance as new. Clearing IsNew makes Save update the row
            ' whose key is varPk_VencimentoSubResidencia instead of inserting a new one.
            item.IsNew = False

            ' Same choice of user name for Save as in Insert: the web request's user when one
            ' exists, otherwise the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Positional accessor. Index 0 matches the first column added in GetTableSchema, and each
        ''' accessor below depends on that same order.
        ''' </summary>
        Public Shared ReadOnly Property Pk_VencimentoSubResidenciaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is FK_Vencimento, the second column added in GetTableSchema.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property ValorFixoRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 4 is CreatedOn; the audit columns follow from here in the order they were
                ' added.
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

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' Index 9 is DeletedBy, the last of the ten columns added in GetTableSchema.
                Return Schema.Columns(9)
            End Get
        End Property


#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Shared names used as keys by every property getter and setter. They match the ColumnName
        ''' values set in GetTableSchema, so renaming a column means changing both places.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_VencimentoSubResidencia As String = "PK_VencimentoSubResidencia"
            Public Shared Fk_Vencimento As String = "FK_Vencimento"
            Public Shared ValorFixo As String = "ValorFixo"
            Public Shared ValorFixoR As String = "ValorFixoR"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"

        End Structure
#End Region
    End Class
End Namespace
