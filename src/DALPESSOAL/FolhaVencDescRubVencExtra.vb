' Maps the dbo.FolhaVencDescRubVencExtra table onto a SubSonic record class and a list class. The
' table has an auto-numbered key, three integer link columns, a Double amount and six audit
' columns. GetTableSchema builds the table schema only while IsSchemaInitialized is false, stores
' it in BaseSchema and registers it with the provider. Every constructor, the Schema property and
' the column accessors go through it before any column is touched. Typed properties wrap
' GetColumnValue and SetColumnValue, keyed by the names in Columns, and turn database nulls into 0
' or 1900-01-01 with a paired HasValue flag. The shared Insert and Update fill a fresh record and
' Save it under the current web or thread user name, while the collection's Filter prunes rows
' already in memory.
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlServerProvider
Imports SubSonic.Utilities
Imports SubSonic.Query
Imports System.Web
Imports System.Threading

Namespace LorroTix.DALPESSOAL


    ''' <summary>
    ''' List of FolhaVencDescRubVencExtra records. Its one added member, Filter, narrows the rows
    ''' already loaded rather than querying the database again.
    ''' </summary>
    <Serializable()> _
    Public Class FolhaVencDescRubVencExtraCollection
        Inherits ActiveList(Of FolhaVencDescRubVencExtra, FolhaVencDescRubVencExtraCollection)

        ''' <summary>
        ''' Removes from this list, in place, each item whose property differs from any Equals
        ''' condition in wheres, and returns this same instance rather than a copy. Conditions other
        ''' than Equals never remove anything. Example: items with Fk_Pessoal 5, 7, 5 and one where
        ''' Fk_Pessoal Equals boxed Integer 5. At i=2 the item is kept, at i=1 it is removed and at
        ''' i=0 it is kept, leaving two items.
        ''' </summary>
        Public Function Filter() As FolhaVencDescRubVencExtraCollection
            ' Walking from the last index down means a removal only shifts positions already
            ' visited, so Me(i) never skips or repeats an item.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As FolhaVencDescRubVencExtra = Me(i)
                For Each wt As Where In Me.wheres
                    Dim itemValue As Boolean = False
                    ' ColumnName is matched against property names ignoring case. It may be
                    ' the property spelling, such as Fk_Pessoal, or the database column name
                    ' FK_Pessoal held in Columns.
                    Dim propertyInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(wt.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    ' Each where's ColumnName must match a public instance property. Otherwise
                    ' GetProperty returns Nothing and this CanRead check throws a
                    ' NullReferenceException.
                    If propertyInfo.CanRead Then
                        Dim val As Object = propertyInfo.GetValue(item, Nothing)
                        Select Case wt.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares the boxed type as well as the value. A
                                ' ParameterValue of Long 5 or String "5" never equals an Integer
                                ' property holding 5, so that item is dropped. Nullable columns
                                ' read as 0 or 1900-01-01 here, so a condition on 0 also keeps
                                ' rows whose column is null.
                                If Not Object.Equals(val, wt.ParameterValue) Then
                                    itemValue = True
                                End If
                        End Select
                    End If
                    If itemValue Then
                        Me.Remove(item)
                        ' Once the item is gone the remaining wheres are skipped, since checking
                        ' them could call Remove again on an item no longer in the list.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class

    ''' <summary>
    ''' One row of dbo.FolhaVencDescRubVencExtra, read and written through the provider
    ''' SubSonicProviderGalmelioPessoal.
    ''' </summary>
    <Serializable()> _
    Public Class FolhaVencDescRubVencExtra
        Inherits ActiveRecord(Of FolhaVencDescRubVencExtra)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Ensures the schema, applies the column defaults, then marks the record new so that Save
        ''' inserts it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Skips SetDefaults. With True it calls ForceDefaults instead, and with False the columns
        ''' start unset. Either way the record is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If (useDatabaseDefaults) Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID. MarkNew is not called here, so the
        ''' record's state comes from the load.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Like the key constructor, but it loads by matching one column, named as in Columns,
        ''' against columnValue.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region
        ''' <summary>
        ''' Only delegates to GetTableSchema, which does nothing after the first build, so every
        ''' constructor can call it each time.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub


        ''' <summary>
        ''' Builds the schema lazily when BaseSchema is still Nothing. This lets shared members such
        ''' as CreateQuery and the column accessors work before any record has been constructed.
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
            ' The guard limits the schema build and the provider registration to the first call.
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("FolhaVencDescRubVencExtra", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                'columns

                Dim colvarPkFolhaVencDescRubVencExtra As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkFolhaVencDescRubVencExtra.ColumnName = "PK_FolhaVencDescRubVencExtra"
                colvarPkFolhaVencDescRubVencExtra.DataType = DbType.Int32
                colvarPkFolhaVencDescRubVencExtra.MaxLength = 0
                ' The database assigns this value on insert. As the primary key, it is the value
                ' that LoadByKey and Update target.
                colvarPkFolhaVencDescRubVencExtra.AutoIncrement = True
                colvarPkFolhaVencDescRubVencExtra.IsNullable = False
                colvarPkFolhaVencDescRubVencExtra.IsPrimaryKey = True
                colvarPkFolhaVencDescRubVencExtra.IsForeignKey = False
                colvarPkFolhaVencDescRubVencExtra.IsReadOnly = False
                schema.Columns.Add(colvarPkFolhaVencDescRubVencExtra)

                Dim colvarFkFolhaVencDescrRubr As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkFolhaVencDescrRubr.ColumnName = "FK_FolhaVencDescrRubr"
                colvarFkFolhaVencDescrRubr.DataType = DbType.Int32
                colvarFkFolhaVencDescrRubr.MaxLength = 0
                colvarFkFolhaVencDescrRubr.AutoIncrement = False
                colvarFkFolhaVencDescrRubr.IsNullable = True
                colvarFkFolhaVencDescrRubr.IsPrimaryKey = False
                ' The three FK_ columns are declared as plain nullable Int32 with IsForeignKey
                ' False, so this schema carries no relation to another table.
                colvarFkFolhaVencDescrRubr.IsForeignKey = False
                colvarFkFolhaVencDescrRubr.IsReadOnly = False
                schema.Columns.Add(colvarFkFolhaVencDescrRubr)

                Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkPessoal.ColumnName = "FK_Pessoal"
                colvarFkPessoal.DataType = DbType.Int32
                colvarFkPessoal.MaxLength = 0
                colvarFkPessoal.AutoIncrement = False
                colvarFkPessoal.IsNullable = True
                colvarFkPessoal.IsPrimaryKey = False
                colvarFkPessoal.IsForeignKey = False
                colvarFkPessoal.IsReadOnly = False
                schema.Columns.Add(colvarFkPessoal)

                Dim colvarFkVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkVencimento.ColumnName = "FK_Vencimento"
                colvarFkVencimento.DataType = DbType.Int32
                colvarFkVencimento.MaxLength = 0
                colvarFkVencimento.AutoIncrement = False
                colvarFkVencimento.IsNullable = True
                colvarFkVencimento.IsPrimaryKey = False
                colvarFkVencimento.IsForeignKey = False
                colvarFkVencimento.IsReadOnly = False
                schema.Columns.Add(colvarFkVencimento)

                Dim colvarValorExtra As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorExtra.ColumnName = "ValorExtra"
                ' ValorExtra is a binary floating-point Double, so decimal amounts such as 0.1 are
                ' held approximately.
                colvarValorExtra.DataType = DbType.Double
                colvarValorExtra.MaxLength = 0
                colvarValorExtra.AutoIncrement = False
                colvarValorExtra.IsNullable = True
                colvarValorExtra.IsPrimaryKey = False
                colvarValorExtra.IsForeignKey = False
                colvarValorExtra.IsReadOnly = False
                schema.Columns.Add(colvarValorExtra)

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
                ' CreatedBy, ModifiedBy and DeletedBy are non-Unicode AnsiString text of at most
                ' 250 characters.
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

                ' BaseSchema is set first so the Schema property returns this instance.
                ' Registering it under the table name lets queries built from that name find the
                ' schema.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("FolhaVencDescRubVencExtra", schema)
            End If

        End Sub

        ''' <summary>
        ''' Builds the schema first through Schema if needed, then returns a new Query over this
        ''' table.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#Region "Props"
        ''' <summary>
        ''' The Xml attribute and property names use the Pk_/Fk_ spelling, while Columns holds the
        ''' database spelling PK_/FK_. Lookups match either only when case is ignored.
        ''' </summary>
        <XmlAttribute("Pk_FolhaVencDescRubVencExtra")> _
        Public Property Pk_FolhaVencDescRubVencExtra() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_FolhaVencDescRubVencExtra)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_FolhaVencDescRubVencExtra, value)
            End Set
        End Property

        <XmlAttribute("Fk_FolhaVencDescrRubr")> _
        Public Property Fk_FolhaVencDescrRubr() As Integer
            Get
                ' The column is read as Nullable so that a database null returns 0. A stored 0 and
                ' a null therefore look the same here, and Fk_FolhaVencDescrRubrHasValue tells
                ' them apart.
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaVencDescrRubr)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' The setter always stores an Integer, so null cannot be written through this
                ' property. Setting the HasValue flag to False does that.
                SetColumnValue(Columns.Fk_FolhaVencDescrRubr, value)
            End Set
        End Property

        ''' <summary>
        ''' Reading reports whether the column is non-null. Setting False writes null, and setting
        ''' True writes 0 only when the column is null, keeping any existing value. Example: a null
        ''' column set True becomes 0, while a column holding 9 set True stays 9.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [Fk_FolhaVencDescrRubrHasValue]() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaVencDescrRubr) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaVencDescrRubr)
                If Not value Then
                    SetColumnValue(Columns.Fk_FolhaVencDescrRubr, Nothing)
                ElseIf value And Not val.HasValue Then
                    SetColumnValue(Columns.Fk_FolhaVencDescrRubr, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Pessoal")> _
        Public Property Fk_Pessoal() As Integer
            Get
                ' Uses the same null-to-0 rule as Fk_FolhaVencDescrRubr; Fk_PessoalHasValue tells
                ' a stored 0 from null.
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [Fk_PessoalHasValue]() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
                If Not value Then
                    SetColumnValue(Columns.Fk_Pessoal, Nothing)
                ElseIf value And Not val.HasValue Then
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Vencimento")> _
        Public Property Fk_Vencimento() As Integer
            Get
                ' Uses the same null-to-0 rule; Fk_VencimentoHasValue tells a stored 0 from null.
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Vencimento, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [Fk_VencimentoHasValue]() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
                If Not value Then
                    SetColumnValue(Columns.Fk_Vencimento, Nothing)
                ElseIf value And Not val.HasValue Then
                    SetColumnValue(Columns.Fk_Vencimento, 0)
                End If
            End Set
        End Property

        <XmlAttribute("ValorExtra")> _
        Public Property ValorExtra() As Double
            Get
                ' A null amount reads as 0.0, the same value the ValorExtraHasValue setter writes
                ' when it turns the flag on.
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorExtra)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorExtra, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [ValorExtraHasValue]() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ValorExtra) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorExtra)
                If Not value Then
                    SetColumnValue(Columns.ValorExtra, Nothing)
                ElseIf value And Not val.HasValue Then
                    SetColumnValue(Columns.ValorExtra, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not val.HasValue Then
                    ' A null CreatedOn reads as 1 January 1900, the same date the HasValue setter
                    ' writes. To tell a real null from a stored date, use CreatedOnHasValue rather
                    ' than comparing against 1900-01-01.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [CreatedOnHasValue]() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not val.HasValue Then
                    ' Writes 1900-01-01 only when the column is null; an existing date is kept.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' The string columns have no HasValue partner, and a null reads straight through
                ' as Nothing.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As Date
            Get
                Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not val.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [ModifiedOnHasValue]() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not val.HasValue Then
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
        Public Property DeletedOn() As Date
            Get
                Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not val.HasValue Then
                    ' Uses the same 1900-01-01 rule as the other date columns, paired with
                    ' DeletedOnHasValue.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [DeletedOnHasValue]() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not val.HasValue Then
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
#Region "Shared Insert, Update, Delete, and ExecuteQuery"
        ''' <summary>
        ''' Inserts one row, with the key assigned by the database. Every Integer, Double and Date
        ''' argument is written as a value, so these columns are never left null by this method.
        ''' Example: passing varFk_Vencimento = 0 stores 0 in FK_Vencimento rather than NULL.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_FolhaVencDescrRubr As Integer, ByVal varFk_Pessoal As Integer, ByVal varFk_Vencimento As Integer, ByVal varValorExtra As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
            Dim item As New FolhaVencDescRubVencExtra()

            item.Fk_FolhaVencDescrRubr = varFk_FolhaVencDescrRubr
            item.Fk_Pessoal = varFk_Pessoal
            item.Fk_Vencimento = varFk_Vencimento
            item.ValorExtra = varValorExtra
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' The user name passed to Save comes from HttpContext.Current.User inside a web
            ' request, and from the thread principal otherwise, such as in batch code.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites the row whose key is varPk_FolhaVencDescRubVencExtra without reading it
        ''' first. Every column, including CreatedOn and CreatedBy, takes the passed value.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_FolhaVencDescRubVencExtra As Integer, ByVal varFk_FolhaVencDescrRubr As Integer, ByVal varFk_Pessoal As Integer, ByVal varFk_Vencimento As Integer, ByVal varValorExtra As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
            Dim item As New FolhaVencDescRubVencExtra()

            item.Pk_FolhaVencDescRubVencExtra = varPk_FolhaVencDescRubVencExtra
            item.Fk_FolhaVencDescrRubr = varFk_FolhaVencDescrRubr
            item.Fk_Pessoal = varFk_Pessoal
            item.Fk_Vencimento = varFk_Vencimento
            item.ValorExtra = varValorExtra
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            ' Without this the record from New() stays marked new, and Save would insert a fresh
            ' row instead of updating the keyed one.
            item.IsNew = False

            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region
#Region "Columns Struct"
        Public Shared ReadOnly Property Pk_FolhaVencDescRubVencExtraColumn() As TableSchema.TableColumn
            Get
                ' Position 0 matches the order in GetTableSchema. Calling Schema builds the schema
                ' first if it is not yet built.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_FolhaVencDescrRubrColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property ValorExtraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' Position 10 is the last column added. Adding a column at the end of
                ' GetTableSchema would need a new accessor at position 11.
                Return Schema.Columns(10)
            End Get
        End Property

        ''' <summary>
        ''' Holds the database column names used as keys by GetColumnValue, SetColumnValue and
        ''' LoadByParam. They must match the ColumnName strings in GetTableSchema exactly.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_FolhaVencDescRubVencExtra As String = "PK_FolhaVencDescRubVencExtra"
            Public Shared Fk_FolhaVencDescrRubr As String = "FK_FolhaVencDescrRubr"
            Public Shared Fk_Pessoal As String = "FK_Pessoal"
            Public Shared Fk_Vencimento As String = "FK_Vencimento"
            Public Shared ValorExtra As String = "ValorExtra"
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
