' Maps the SE_SinistroAcompanhamentoAluno table of the SubSonicProviderGallerex provider to an
' ActiveRecord class and a matching list class. Every constructor and the Schema property first
' run SetSQLProps, which builds the table schema once and registers it with the provider. After
' that, queries, typed column accessors and property getters can resolve columns by name or by
' position. Property accessors read and write column values through the base record, and Insert
' and Update build a fresh record and save it under the current user name. The collection's Filter
' prunes already loaded items in memory against its Where clauses.
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic

Namespace LorroTix.DALSASE
#Region "SinistroAcompanhamentoAlunoCollection"
    <Serializable()> _
    Public Class SinistroAcompanhamentoAlunoCollection
        Inherits ActiveList(Of SinistroAcompanhamentoAluno, SinistroAcompanhamentoAlunoCollection)

        ''' <summary>
        ''' Removes, in place, every loaded item that fails an Equals clause and returns the same
        ''' collection. For example, with one clause CodME Equals 5 and items holding 5, 7, 5, only
        ''' the middle item is dropped. Values are compared with Object.Equals, so a boxed Integer 5
        ''' and a Long 5 do not match and the item is removed.
        ''' </summary>
        Public Function Filter() As SinistroAcompanhamentoAlunoCollection
            ' Walks from the last index down so that removing an item does not shift the positions
            ' of items still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As SinistroAcompanhamentoAluno = Me(i)
                For Each test As SubSonic.Where In wheres
                    Dim remove As Boolean = False
                    ' The property is looked up by the clause's column name with default binding,
                    ' so the name must match the property's casing exactly.
                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(test.ColumnName)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        ' Only Equals comparisons can cause removal; clauses with any other
                        ' comparison leave the item in place.
                        Select Case test.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, test.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' Stops testing further clauses once the item is gone, so it is never
                        ' removed twice.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class
#End Region

#Region "SinistroAcompanhamentoAluno ActiveRecord"
    <Serializable()> _
    Public Class SinistroAcompanhamentoAluno
        Inherits ActiveRecord(Of SinistroAcompanhamentoAluno)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates a new record with the defaults from SetDefaults and marks it new, so a later
        ''' Save inserts it.
        ''' </summary>
        Public Sub New()
            Me.SetSQLProps()
            Me.InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Skips SetDefaults; when useDatabaseDefaults is True, ForceDefaults supplies the values
        ''' instead. Either way the record is marked new.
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
        ''' Loads an existing row by primary key after applying defaults, so the loaded values
        ''' replace those defaults.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row where columnName equals columnValue; columnName should be one of the names
        ''' in Columns.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Builds the schema on first access, so shared members such as CreatedOnColumn work before
        ''' any instance exists.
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
        ''' Runs its body only while IsSchemaInitialized is False, so repeated calls from
        ''' constructors and Schema reuse one schema.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("SE_SinistroAcompanhamentoAluno", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkSinistroAcompanhamentoAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkSinistroAcompanhamentoAluno.ColumnName = "Pk_SinistroAcompanhamentoAluno"
                colvarPkSinistroAcompanhamentoAluno.DataType = DbType.Int32
                colvarPkSinistroAcompanhamentoAluno.MaxLength = 0
                ' The database assigns this key on insert, so new records leave it unset.
                colvarPkSinistroAcompanhamentoAluno.AutoIncrement = True
                colvarPkSinistroAcompanhamentoAluno.IsNullable = False
                colvarPkSinistroAcompanhamentoAluno.IsPrimaryKey = True
                colvarPkSinistroAcompanhamentoAluno.IsForeignKey = False
                colvarPkSinistroAcompanhamentoAluno.IsReadOnly = False
                schema.Columns.Add(colvarPkSinistroAcompanhamentoAluno)

                Dim colvarAcompanhamentoAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAcompanhamentoAluno.ColumnName = "AcompanhamentoAluno"
                colvarAcompanhamentoAluno.DataType = DbType.AnsiString
                colvarAcompanhamentoAluno.MaxLength = 200
                colvarAcompanhamentoAluno.AutoIncrement = False
                colvarAcompanhamentoAluno.IsNullable = False
                colvarAcompanhamentoAluno.IsPrimaryKey = False
                colvarAcompanhamentoAluno.IsForeignKey = False
                colvarAcompanhamentoAluno.IsReadOnly = False
                schema.Columns.Add(colvarAcompanhamentoAluno)


                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = False
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                ' The default is the database expression (getdate()), applied when the column
                ' value is omitted on insert.
                colvarCreatedOn.DefaultSetting = "(getdate())"
                schema.Columns.Add(colvarCreatedOn)


                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = False
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                colvarModifiedOn.DefaultSetting = "(getdate())"
                schema.Columns.Add(colvarModifiedOn)


                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)


                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)


                Dim colvarCodME As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCodME.ColumnName = "CodME"
                colvarCodME.DataType = DbType.Int32
                colvarCodME.MaxLength = 0
                colvarCodME.AutoIncrement = False
                ' CodME is the only nullable Int32 column, which is why its property reads through
                ' Integer? below.
                colvarCodME.IsNullable = True
                colvarCodME.IsPrimaryKey = False
                colvarCodME.IsForeignKey = False
                colvarCodME.IsReadOnly = False
                schema.Columns.Add(colvarCodME)

                ' Stores the schema for this type before registering it, so Schema and
                ' IsSchemaInitialized see it from here on.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("SE_SinistroAcompanhamentoAluno", schema)
            End If
        End Sub

        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"


        <XmlAttribute("Pk_SinistroAcompanhamentoAluno")> _
        Public Property Pk_SinistroAcompanhamentoAluno() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_SinistroAcompanhamentoAluno)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_SinistroAcompanhamentoAluno, value)
            End Set
        End Property


        <XmlAttribute("AcompanhamentoAluno")> _
        Public Property AcompanhamentoAluno() As String
            Get
                Return GetColumnValue(Of String)(Columns.AcompanhamentoAluno)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.AcompanhamentoAluno, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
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

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        <XmlAttribute("CodME")> _
        Public Property CodME() As Integer
            Get
                ' A null CodME reads as 0, so 0 cannot be told apart from a missing value here;
                ' use CodMEHasValue for that.
                Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.CodME)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Always stores an Integer, so this setter cannot make the column null; set
                ' CodMEHasValue to False for that.
                SetColumnValue(Columns.CodME, value)
            End Set
        End Property

        ''' <summary>
        ''' Kept out of XML serialization because it only reports or toggles the null state of
        ''' CodME.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CodMEHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.CodME) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get

            Set(ByVal value As Boolean)
                Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.CodME)
                ' False clears CodME to null. True sets it to 0 only when it is currently null,
                ' and otherwise leaves an existing value unchanged.
                If value = False Then
                    SetColumnValue(Columns.CodME, Nothing)
                ElseIf value = True And val Is Nothing Then
                    SetColumnValue(Columns.CodME, 0)
                End If
            End Set
        End Property

#End Region

#Region "PrimaryKey Methods"


#End Region

#Region "Foreign Keys"

        ''' <summary>
        ''' Queries the detail table on every call for rows whose
        ''' Fk_SinistroAcompanhamentoAluno_Sinistro equals this record's primary key; the result is
        ''' not cached.
        ''' </summary>
        Public Function SinistroAtropelamentoDetalhes() As SinistroAtropelamentoDetalheCollection
            Return (New SinistroAtropelamentoDetalheCollection).Where(SinistroAtropelamentoDetalhe.Columns.Fk_SinistroAcompanhamentoAluno_Sinistro, Pk_SinistroAcompanhamentoAluno).Load
        End Function

#End Region

#Region "ObjectDataSource support"

        ''' <summary>
        ''' Saves a new row from the given values, recording as the saving user the web request's
        ''' user name when an HTTP context exists and the thread principal's name otherwise.
        ''' </summary>
        Public Shared Sub Insert(ByVal varAcompanhamentoAluno As String, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String, ByVal varCodME As Integer)
            Dim item As New SinistroAcompanhamentoAluno()

            item.AcompanhamentoAluno = varAcompanhamentoAluno
            item.CreatedOn = varCreatedOn
            item.ModifiedOn = varModifiedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedBy = varModifiedBy
            item.CodME = varCodME

            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

        ''' <summary>
        ''' Builds an unloaded record with the given key and every column value, then saves it as
        ''' existing. All columns are overwritten, including CreatedOn and CreatedBy, with whatever
        ''' the caller passes.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_SinistroAcompanhamentoAluno As Integer, ByVal varAcompanhamentoAluno As String, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String, ByVal varCodME As Integer)
            Dim item As New SinistroAcompanhamentoAluno()

            item.Pk_SinistroAcompanhamentoAluno = varPk_SinistroAcompanhamentoAluno
            item.AcompanhamentoAluno = varAcompanhamentoAluno
            item.CreatedOn = varCreatedOn
            item.ModifiedOn = varModifiedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedBy = varModifiedBy
            item.CodME = varCodME

            ' Clearing IsNew makes Save treat the record as an existing row keyed by the given
            ' primary key instead of inserting it.
            item.IsNew = False

            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

#End Region



#Region "Columns Struct"
        ''' <summary>
        ''' Holds the column names as shared strings, used by the property accessors and by callers
        ''' that build Where clauses or LoadByParam calls.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, which this field
            ''' provides.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_SinistroAcompanhamentoAluno As String = "Pk_SinistroAcompanhamentoAluno"
            Public Shared AcompanhamentoAluno As String = "AcompanhamentoAluno"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared CodME As String = "CodME"

        End Structure

#End Region


#Region "Typed Columns"


        ''' <summary>
        ''' Index 0 matches the first column added in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_SinistroAcompanhamentoAlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property


        Public Shared ReadOnly Property AcompanhamentoAlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property


        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property


        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property


        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property


        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property


        Public Shared ReadOnly Property CodMEColumn() As TableSchema.TableColumn
            Get
                ' Index 6 is CodME, the last column added in GetTableSchema.
                Return Schema.Columns(6)
            End Get
        End Property


#End Region

#Region "Schema Accessor"


#End Region

#Region "Deep Save"

        Public Sub SetPKValues()

        End Sub

        ''' <summary>
        ''' Saves only this record; related detail rows are not loaded or saved.
        ''' </summary>
        Public Sub DeepSave()
            Save()
        End Sub

#End Region
    End Class
#End Region

End Namespace
