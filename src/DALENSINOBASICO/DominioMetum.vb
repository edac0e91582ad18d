' Maps each row of the D_DominioMeta table to a SubSonic ActiveRecord object. The table schema is
' built once, on first need, and registered with the "SubSonicProviderEnsinoBasico" provider.
' Every constructor calls SetSQLProps before setting defaults or loading, so the schema exists
' before any column is touched. The typed properties read and write values through the column
' names in the Columns structure, and each nullable value-type column also gets a HasValue flag.
' The shared Insert and Update methods build an item from arguments and save it under the current
' user's name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_DominioMeta table.
    ''' </summary>
    <Serializable()> _
    Public Class DominioMetum
        Inherits ActiveRecord(Of DominioMetum)
#Region " Default Settings "
        ''' <summary>
        ''' Builds a new, unsaved record. The schema comes first, then the defaults, and MarkNew
        ''' last, so a later Save issues an insert rather than an update.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Passing True applies the database defaults through ForceDefaults. Passing False skips
        ''' SetDefaults entirely, so no default values are set, unlike the parameterless
        ''' constructor. Either way the record is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If (useDatabaseDefaults) Then ForceDefaults()
            MarkNew()
        End Sub
        ''' <summary>
        ''' Kept as a separate step so the constructors that load a row apply defaults before the
        ''' loaded values overwrite them.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub
        ''' <summary>
        ''' Loads the row whose primary key matches keyID. MarkNew is not called here, so the load
        ''' decides whether the record counts as new.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by a single column match. columnName is a database column name, such as a
        ''' value from the Columns structure, not a property name.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared and idempotent. Every constructor and the Schema property go through this method,
        ''' so whichever runs first builds the schema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Lazily builds the schema the first time it is read. Both branches return the same shared
        ''' BaseSchema, so callers such as CreateQuery and the column accessors can use it without
        ''' constructing an instance first.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    Call SetSQLProps()
                    Return BaseSchema
                Else
                    Return BaseSchema
                End If
            End Get
        End Property

        ''' <summary>
        ''' Guarded by IsSchemaInitialized so the columns are not rebuilt and the schema is not
        ''' registered twice. The order of the Columns.Add calls fixes the column indexes 0 to 8
        ''' that the column accessor properties use, so a new column must be added at the end or
        ''' those indexes must change with it.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schema As New TableSchema.Table("D_DominioMeta", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkDominioMeta As New TableSchema.TableColumn(schema)
                colvarPkDominioMeta.ColumnName = "PK_DominioMeta"
                colvarPkDominioMeta.DataType = DbType.Int32
                colvarPkDominioMeta.MaxLength = 0
                ' The key is auto-increment, so the database assigns it on insert, which is why
                ' Insert never sets Pk_DominioMeta.
                colvarPkDominioMeta.AutoIncrement = True
                colvarPkDominioMeta.IsNullable = False
                colvarPkDominioMeta.IsPrimaryKey = True
                colvarPkDominioMeta.IsForeignKey = False
                colvarPkDominioMeta.IsReadOnly = False
                schema.Columns.Add(colvarPkDominioMeta)

                Dim colvarDesignacao As New TableSchema.TableColumn(schema)
                colvarDesignacao.ColumnName = "Designacao"
                ' AnsiString maps to a non-Unicode string column. Values longer than MaxLength
                ' (1000 characters here) exceed the declared size.
                colvarDesignacao.DataType = DbType.AnsiString
                colvarDesignacao.MaxLength = 1000
                colvarDesignacao.AutoIncrement = False
                colvarDesignacao.IsNullable = True
                colvarDesignacao.IsPrimaryKey = False
                colvarDesignacao.IsForeignKey = False
                colvarDesignacao.IsReadOnly = False
                schema.Columns.Add(colvarDesignacao)

                Dim colvarAnoLectivo As New TableSchema.TableColumn(schema)
                colvarAnoLectivo.ColumnName = "AnoLectivo"
                colvarAnoLectivo.DataType = DbType.Int32
                colvarAnoLectivo.MaxLength = 0
                colvarAnoLectivo.AutoIncrement = False
                colvarAnoLectivo.IsNullable = True
                colvarAnoLectivo.IsPrimaryKey = False
                colvarAnoLectivo.IsForeignKey = False
                colvarAnoLectivo.IsReadOnly = False
                schema.Columns.Add(colvarAnoLectivo)

                Dim colvarFkDistribuicaoCurricular As New TableSchema.TableColumn(schema)
                ' Declared as a plain nullable Int32. The schema does not flag it as a foreign key
                ' or primary key, so SubSonic treats it as an ordinary column.
                colvarFkDistribuicaoCurricular.ColumnName = "FK_DistribuicaoCurricular"
                colvarFkDistribuicaoCurricular.DataType = DbType.Int32
                colvarFkDistribuicaoCurricular.MaxLength = 0
                colvarFkDistribuicaoCurricular.AutoIncrement = False
                colvarFkDistribuicaoCurricular.IsNullable = True
                colvarFkDistribuicaoCurricular.IsPrimaryKey = False
                colvarFkDistribuicaoCurricular.IsForeignKey = False
                colvarFkDistribuicaoCurricular.IsReadOnly = False
                schema.Columns.Add(colvarFkDistribuicaoCurricular)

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
                colvarCreatedBy.MaxLength = 50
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
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                Dim colvarMigrado As New TableSchema.TableColumn(schema)
                ' Nullable Boolean column, so a row can hold true, false or no value. The Migrado
                ' and MigradoHasValue properties together expose all three states.
                colvarMigrado.ColumnName = "Migrado"
                colvarMigrado.DataType = DbType.Boolean
                colvarMigrado.MaxLength = 0
                colvarMigrado.AutoIncrement = False
                colvarMigrado.IsNullable = True
                colvarMigrado.IsPrimaryKey = False
                colvarMigrado.IsForeignKey = False
                colvarMigrado.IsReadOnly = False
                schema.Columns.Add(colvarMigrado)

                ' BaseSchema is set before the schema is registered, so the Schema property
                ' returns the new table as soon as this method ends. Registering the schema lets
                ' queries on the provider resolve "D_DominioMeta" by name.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_DominioMeta", schema)
            End If
        End Sub
        ''' <summary>
        ''' Starts a SubSonic Query on this table. Reading Schema ensures the table definition
        ''' exists first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region " Props "
        <XmlAttribute("Pk_DominioMeta")> _
        Public Property Pk_DominioMeta() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_DominioMeta)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_DominioMeta, value)
            End Set
        End Property

        <XmlAttribute("Designacao")> _
        Public Property Designacao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Designacao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Designacao, value)
            End Set
        End Property

        ''' <summary>
        ''' A NULL column reads as 0 (New Integer()), so a stored 0 and a missing value look the
        ''' same here. Read AnoLectivoHasValue to tell them apart. The setter always stores a
        ''' non-null value.
        ''' </summary>
        <XmlAttribute("AnoLectivo")> _
        Public Property AnoLectivo() As Integer
            Get
                Dim temp As Integer?
                temp = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
                If (Not temp.HasValue) Then
                    Return New Integer()
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLectivo, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting this to False clears the column to NULL. Setting it to True only writes 0 when
        ''' the column is currently NULL. For example, 2015 stays 2015 after setting True, becomes
        ''' NULL after setting False, and then becomes 0 after setting True again.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoLectivoHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.AnoLectivo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Integer?
                temp = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
                If (Not value) Then
                    SetColumnValue(Columns.AnoLectivo, Nothing)
                ElseIf (value And Not temp.HasValue) Then
                    SetColumnValue(Columns.AnoLectivo, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' NULL reads as 0, as with AnoLectivo. Use Fk_DistribuicaoCurricularHasValue to detect a
        ''' missing reference.
        ''' </summary>
        <XmlAttribute("Fk_DistribuicaoCurricular")> _
        Public Property Fk_DistribuicaoCurricular() As Integer
            Get
                Dim temp As Integer?
                temp = GetColumnValue(Of Integer?)(Columns.Fk_DistribuicaoCurricular)
                If (Not temp.HasValue) Then
                    Return New Integer()
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_DistribuicaoCurricular, value)
            End Set
        End Property

        ''' <summary>
        ''' Same rules as AnoLectivoHasValue. False clears the column, and True fills in 0 only when
        ''' it is NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_DistribuicaoCurricularHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_DistribuicaoCurricular).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Integer?
                temp = GetColumnValue(Of Integer?)(Columns.Fk_DistribuicaoCurricular)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_DistribuicaoCurricular, Nothing)
                ElseIf (value And Not temp.HasValue) Then
                    SetColumnValue(Columns.Fk_DistribuicaoCurricular, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A NULL date reads as 1900-01-01 instead of raising an error. Callers must check
        ''' CreatedOnHasValue rather than compare against DateTime.MinValue.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim temp As DateTime?
                temp = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If (Not temp.HasValue) Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' False clears the column to NULL. True writes the 1900-01-01 placeholder only when the
        ''' column is currently NULL, so any existing date is kept.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As DateTime?
                temp = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If (Not value) Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf (value And Not temp.HasValue) Then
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

        ''' <summary>
        ''' NULL reads as 1900-01-01, the same rule as CreatedOn. Use ModifiedOnHasValue to tell a
        ''' real value from that placeholder.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim temp As DateTime?
                temp = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If (Not temp.HasValue) Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' False clears the column, and True fills in 1900-01-01 only when the column is NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As DateTime?
                temp = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If (Not value) Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf (value And Not temp.HasValue) Then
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
        ''' A NULL column reads as False, so NULL and False look the same here. Check
        ''' MigradoHasValue to separate them.
        ''' </summary>
        <XmlAttribute("Migrado")> _
        Public Property Migrado() As Boolean
            Get
                Dim temp As Boolean?
                temp = GetColumnValue(Of Boolean?)(Columns.Migrado)
                If (Not temp.HasValue) Then
                    Return New Boolean()
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Migrado, value)
            End Set
        End Property

        ''' <summary>
        ''' False clears the column to NULL, and True fills in False only when it is currently NULL.
        ''' Setting the flag therefore never makes Migrado return True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property MigradoHasValue() As Boolean
            Get
                If GetColumnValue(Of Boolean?)(Columns.Migrado).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Boolean?
                temp = GetColumnValue(Of Boolean?)(Columns.Migrado)
                If (Not value) Then
                    SetColumnValue(Columns.Migrado, Nothing)
                ElseIf (value And Not temp.HasValue) Then
                    SetColumnValue(Columns.Migrado, False)
                End If
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Inserts a new row. Every nullable column receives a concrete value from the arguments,
        ''' so this overload cannot store NULL. The key is left for the database to assign, and the
        ''' new key is not returned to the caller.
        ''' </summary>
        Public Overloads Shared Sub Insert( _
           ByVal varDesignacao As String, _
           ByVal varAnoLectivo As Integer, _
           ByVal varFk_DistribuicaoCurricular As Integer, _
           ByVal varCreatedOn As DateTime, _
           ByVal varCreatedBy As String, _
           ByVal varModifiedOn As DateTime, _
           ByVal varModifiedBy As String, _
           ByVal varMigrado As Boolean)
            Dim item As New DominioMetum()

            item.Designacao = varDesignacao
            item.AnoLectivo = varAnoLectivo
            item.Fk_DistribuicaoCurricular = varFk_DistribuicaoCurricular
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.Migrado = varMigrado

            ' Inside a web request the authenticated request user's name is passed to Save.
            ' Outside one, the current thread principal's name is used instead.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites every column of the row identified by varPk_DominioMeta with the given
        ''' arguments. The item is built in memory, not loaded from the database, so any column left
        ''' at a default here still replaces the stored value.
        ''' </summary>
        Public Overloads Shared Sub Update( _
           ByVal varPk_DominioMeta As Integer, _
           ByVal varDesignacao As String, _
           ByVal varAnoLectivo As Integer, _
           ByVal varFk_DistribuicaoCurricular As Integer, _
           ByVal varCreatedOn As DateTime, _
           ByVal varCreatedBy As String, _
           ByVal varModifiedOn As DateTime, _
           ByVal varModifiedBy As String, _
           ByVal varMigrado As Boolean)
            Dim item As New DominioMetum()

            item.Pk_DominioMeta = varPk_DominioMeta
            item.Designacao = varDesignacao
            item.AnoLectivo = varAnoLectivo
            item.Fk_DistribuicaoCurricular = varFk_DistribuicaoCurricular
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.Migrado = varMigrado

            ' The constructor marked the item as new, so without this line Save would insert a
            ' second row instead of updating the existing one.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#Region " Columns Struct "
        ''' <summary>
        ''' Reads the column by position, so it relies on PK_DominioMeta being added first in
        ''' GetTableSchema. The accessors below follow the same order, from index 1 through 8.
        ''' </summary>
        Public Shared ReadOnly Property Pk_DominioMetaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        Public Shared ReadOnly Property Fk_DistribuicaoCurricularColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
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
        Public Shared ReadOnly Property MigradoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        ''' <summary>
        ''' Holds the database column names used by GetColumnValue and SetColumnValue. Some differ
        ''' from the property names: for example, the property Pk_DominioMeta maps to the column
        ''' "PK_DominioMeta", and Fk_DistribuicaoCurricular maps to "FK_DistribuicaoCurricular".
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_DominioMeta As String = "PK_DominioMeta"
            Public Shared Designacao As String = "Designacao"
            Public Shared AnoLectivo As String = "AnoLectivo"
            Public Shared Fk_DistribuicaoCurricular As String = "FK_DistribuicaoCurricular"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared Migrado As String = "Migrado"
        End Structure
#End Region
    End Class
End Namespace
