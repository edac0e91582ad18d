' Maps the A_Dificuldades table of the SubSonicProviderEnsinoBasico provider onto an ActiveRecord
' object with typed properties for its seven columns. Every constructor reaches GetTableSchema
' through SetSQLProps. GetTableSchema builds the shared schema once and registers it with the
' provider. Instance properties read and write values through the base class, using the
' column-name strings held in Columns. The typed column accessors index the schema by position.
' Insert and Update are shared helpers that fill a fresh instance and save it under the current
' web user or thread user name.
Option Strict Off
Imports SubSonic
Imports System.Xml.Serialization


Namespace LorroTix.DALENSINOBASICO
    '''<summary>
    ''' This is an ActiveRecord class which wraps the a_Dificuldades table.
    ''' </summary>
    <Serializable()> _
    Public Class Dificuldade
        Inherits ActiveRecord(Of Dificuldade)
#Region ".ctors and Default Settings"
        ''' <summary>
        ''' Builds an empty record with class defaults. SetSQLProps runs first so the schema is in
        ''' place before any column value is touched. MarkNew makes a later Save insert a row rather
        ''' than update one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Skips SetDefaults. Defaults come from ForceDefaults only when useDatabaseDefaults is
        ''' True; otherwise the record starts with no defaults applied. The record is still marked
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
        ''' Defaults are set first and then replaced by whatever LoadByKey reads for the row with
        ''' this primary key. The record is not marked new here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Works like the key constructor, but the row is found by any column name and value
        ''' instead of the primary key.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Calling this from every constructor is cheap after the first time, because
        ''' GetTableSchema does nothing once IsSchemaInitialized reports true.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region
#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Builds the schema on demand when BaseSchema is still Nothing. This lets shared callers
        ''' such as CreateQuery and the typed column properties work before any instance exists.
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
        ''' Adds the columns in a fixed order. The order of the Columns.Add calls sets the indexes 0
        ''' to 6 used by the typed column properties below. Adding or reordering a column here must
        ''' be matched there.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("A_Dificuldades", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                ' The primary key is an Int32 that the database fills in (AutoIncrement) and that
                ' cannot be NULL.
                Dim colvarPk_Dificuldade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_Dificuldade.ColumnName = "PK_Dificuldade"
                colvarPk_Dificuldade.DataType = DbType.Int32
                colvarPk_Dificuldade.MaxLength = 0
                colvarPk_Dificuldade.AutoIncrement = True
                colvarPk_Dificuldade.IsNullable = False
                colvarPk_Dificuldade.IsPrimaryKey = True
                colvarPk_Dificuldade.IsForeignKey = False
                colvarPk_Dificuldade.IsReadOnly = False
                schema.Columns.Add(colvarPk_Dificuldade)

                ' AnsiString with MaxLength 255 describes a nullable non-Unicode text column of up
                ' to 255 characters.
                Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDescricao.ColumnName = "Descricao"
                colvarDescricao.DataType = DbType.AnsiString
                colvarDescricao.MaxLength = 255
                colvarDescricao.AutoIncrement = False
                colvarDescricao.IsNullable = True
                colvarDescricao.IsPrimaryKey = False
                colvarDescricao.IsForeignKey = False
                colvarDescricao.IsReadOnly = False
                schema.Columns.Add(colvarDescricao)

                ' This column holds a category number, but it is declared with IsForeignKey False,
                ' so nothing in this schema links it to another table.
                Dim colvarFk_CategoriaDificuldade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_CategoriaDificuldade.ColumnName = "FK_CategoriaDificuldade"
                colvarFk_CategoriaDificuldade.DataType = DbType.Int32
                colvarFk_CategoriaDificuldade.MaxLength = 0
                colvarFk_CategoriaDificuldade.AutoIncrement = False
                colvarFk_CategoriaDificuldade.IsNullable = True
                colvarFk_CategoriaDificuldade.IsPrimaryKey = False
                colvarFk_CategoriaDificuldade.IsForeignKey = False
                colvarFk_CategoriaDificuldade.IsReadOnly = False
                schema.Columns.Add(colvarFk_CategoriaDificuldade)

                ' The audit columns from here on are all nullable. The DateTime properties below
                ' turn a missing value into a fixed sentinel date.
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

                ' BaseSchema is assigned before registration, so from now on Schema returns this
                ' same object without rebuilding it.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("A_Dificuldades", schema)
            End If
        End Sub

        ''' <summary>
        ''' Reading Schema guarantees the table schema is built before the Query is created over it.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region
#Region "Props"
        ''' <summary>
        ''' Setting the key on a new record does not turn Save into an update. Update below also
        ''' sets IsNew to False for that.
        ''' </summary>
        <XmlAttribute("Pk_Dificuldade")> _
        Public Property Pk_Dificuldade() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Dificuldade)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Dificuldade, value)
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


        <XmlAttribute("Fk_CategoriaDificuldade")> _
        Public Property Fk_CategoriaDificuldade() As Integer
            Get
                ' A NULL column reads as 0, so a stored 0 cannot be told apart from NULL here. Use
                ' Fk_CategoriaDificuldadeHasValue for that check.
                Dim v As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_CategoriaDificuldade)
                If Not v.HasValue Then
                    Return 0
                Else
                    Return v.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' The setter always stores an Integer and never NULL. To clear the column, set
                ' Fk_CategoriaDificuldadeHasValue to False.
                SetColumnValue(Columns.Fk_CategoriaDificuldade, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_CategoriaDificuldadeHasValue() As Boolean
            Get
                ' Checks the raw nullable value rather than the property, because the property
                ' turns NULL into 0.
                Return (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_CategoriaDificuldade) IsNot Nothing)
            End Get
            Set(ByVal value As Boolean)
                ' Setting False writes NULL. Setting True writes 0 only when the column is
                ' currently NULL, so an existing value such as 5 stays 5.
                Dim v As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_CategoriaDificuldade)
                If Not value Then
                    SetColumnValue(Columns.Fk_CategoriaDificuldade, Nothing)
                ElseIf value And v Is Nothing Then
                    SetColumnValue(Columns.Fk_CategoriaDificuldade, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As DateTime
                Dim v As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                ' A NULL CreatedOn reads as the sentinel date built here. Check CreatedOnHasValue
                ' to tell it apart from a real stored value.
                If Not v.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = v.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return (GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing)
            End Get
            Set(ByVal value As Boolean)
                ' Same pattern as for the category: False writes NULL, and True fills only a NULL
                ' with the sentinel date.
                Dim v As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And v Is Nothing Then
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
                Dim result As DateTime
                Dim v As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                ' ModifiedOn uses the same NULL-to-sentinel mapping as CreatedOn.
                If Not v.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = v.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return (GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing)
            End Get
            Set(ByVal value As Boolean)
                ' Mirrors CreatedOnHasValue: False clears the column, and True sets the sentinel
                ' only when the column is empty.
                Dim v As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And v Is Nothing Then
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

#End Region
#Region "Inserts and Updates"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varDescricao As String, ByVal varFk_CategoriaDificuldade As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' The parameterless constructor applies defaults and marks the item new, so the Save
            ' below inserts a row.
            Dim item As New Dificuldade()

            item.Descricao = varDescricao

            ' Because the parameter is an Integer, this helper never stores NULL for the category;
            ' a 0 is saved as 0.
            item.Fk_CategoriaDificuldade = varFk_CategoriaDificuldade

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Uses the ASP.NET request user's name when an HTTP context exists, and otherwise the
            ' name of the current thread principal, as the user name passed to Save.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Dificuldade As Integer, ByVal varDescricao As String, ByVal varFk_CategoriaDificuldade As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' No row is read first. Every column is overwritten from the parameters, so values
            ' left out by the caller are not kept from the existing row.
            Dim item As New Dificuldade()

            item.Pk_Dificuldade = varPk_Dificuldade

            item.Descricao = varDescricao

            item.Fk_CategoriaDificuldade = varFk_CategoriaDificuldade

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Without this line, Save would insert a new row. With it, Save targets the existing
            ' row whose PK_Dificuldade equals varPk_Dificuldade.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region
#Region "Typed Columns"
        Public Shared ReadOnly Property Pk_DificuldadeColumn() As TableSchema.TableColumn
            Get
                ' Index 0 depends on PK_Dificuldade being the first column added in
                ' GetTableSchema.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_CategoriaDificuldadeColumn() As TableSchema.TableColumn
            Get
                ' Index 2 matches FK_CategoriaDificuldade, the third column added.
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
                ' Index 6 is the last column added in GetTableSchema, ModifiedBy.
                Return Schema.Columns(6)
            End Get
        End Property

#End Region
#Region "Columns Struct"
        ''' <summary>
        ''' Gives the database column names used by GetColumnValue and SetColumnValue. The PK_ and
        ''' FK_ spellings differ in case from the property names.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer

            ''' <summary>
            ''' These fields are Shared and not ReadOnly, so assigning one changes the column name
            ''' used by every instance's properties.
            ''' </summary>
            Public Shared Pk_Dificuldade As String = "PK_Dificuldade"
            Public Shared Descricao As String = "Descricao"
            Public Shared Fk_CategoriaDificuldade As String = "FK_CategoriaDificuldade"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region
    End Class

End Namespace
