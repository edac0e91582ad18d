' Maps the dbo.FicheiroSS table to SubSonic active records: Ficheiross holds one row, and
' FicheirossCollection holds a list of them that can be narrowed in memory. GetTableSchema builds
' the table schema once, keeps it in the shared BaseSchema and registers it with the
' "SubSonicProviderGalmelioPessoal" provider. Every constructor, the Schema property and
' CreateQuery pass through SetSQLProps, so the schema exists before any load, query or save. Typed
' properties read and write row values through the names in the Columns structure. The positional
' column accessors depend on the order in which columns are added.
Imports System
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web

Namespace LorroTix.DALPESSOAL

#Region "Ficheiross"
    ''' <summary>
    ''' Strongly-typed collection for the Ficheiross class.
    ''' </summary>
    <Serializable()> _
    Public Class FicheirossCollection
        Inherits ActiveList(Of Ficheiross, FicheirossCollection)

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria.  This is an in-memory filter
        ''' </summary>
        ''' <returns>FicheirossCollection</returns>
        Public Function Filter() As FicheirossCollection
            ' Starts at the last index and counts down, so removing the current item never moves
            ' one that has not been visited yet.
            Dim i As Integer = Me.Count - 1

            Do While i >= 0
                Dim o As Ficheiross = Me(i)
                ' Each Where in wheres must hold; the first that fails removes the item and exits,
                ' so the item is not removed twice.
                For Each w As SubSonic.Where In Me.wheres

                    Dim bRemove As Boolean = False
                    ' The column name is matched case-insensitively against a public instance
                    ' property, so a Where on "ano" reads Ano.
                    Dim pi As PropertyInfo = o.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(o, Nothing)
                        ' Only Comparison.Equals is evaluated; any other comparison leaves bRemove
                        ' False and the item stays.
                        Select Case w.Comparison

                            Case SubSonic.Comparison.Equals
                                ' With a Where of Ano Equals Integer 2020, an item with Ano 2019
                                ' is removed, and so is one with Ano 2020 if ParameterValue is a
                                ' Long, because the boxed types differ. A null Ano reads as 0
                                ' here.
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    bRemove = True
                                End If

                        End Select
                    End If
                    If bRemove Then
                        Me.Remove(o)
                        Exit For
                    End If

                Next
                i -= 1
            Loop

            ' Returns this same instance after filtering it in place.
            Return Me

        End Function

    End Class
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the FicheiroSS table.
    ''' </summary>
    <Serializable()> _
    Public Class Ficheiross
        Inherits ActiveRecord(Of Ficheiross)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' The schema is set up first, then column defaults from SetDefaults, then MarkNew, so a
        ''' later Save inserts a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()

        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is True, ForceDefaults is applied in place of SetDefaults; when
        ''' False, no defaults are applied at all.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then ForceDefaults()
            MarkNew()

        End Sub

        Private Sub InitSetDefaults()
            SetDefaults()

        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID, after defaults are set; MarkNew is not
        ''' called here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)

        End Sub

        ''' <summary>
        ''' Loads a row matched by one column name and value, after defaults are set.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)

        End Sub

        ''' <summary>
        ''' Shared entry point that makes sure the schema exists; the constructors call it before
        ''' any other step.
        ''' </summary>
        Protected Shared Sub SetSQLProps()

            GetTableSchema()

        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Builds the schema on first access, so shared callers such as the column accessors and
        ''' CreateQuery work before any instance exists.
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

            ' Because of this guard the build runs once; later calls reuse BaseSchema and do not
            ' register the schema with the provider again.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("FicheiroSS", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_FicheiroSS As New TableSchema.TableColumn(schema)
                ' PK_FicheiroSS is an auto-incremented Int32 key, so Insert leaves it to the
                ' database, while Update uses it to identify the row.
                colvarPk_FicheiroSS.ColumnName = "PK_FicheiroSS"
                colvarPk_FicheiroSS.DataType = DbType.Int32
                colvarPk_FicheiroSS.MaxLength = 0
                colvarPk_FicheiroSS.AutoIncrement = True
                colvarPk_FicheiroSS.IsNullable = False
                colvarPk_FicheiroSS.IsPrimaryKey = True
                colvarPk_FicheiroSS.IsForeignKey = False
                colvarPk_FicheiroSS.IsReadOnly = False
                ' Columns are added in this order, and the accessors below read them by index 0 to
                ' 7. Reordering these blocks would make each accessor return a different column.
                schema.Columns.Add(colvarPk_FicheiroSS)

                Dim colvarFk_Escola As New TableSchema.TableColumn(schema)
                colvarFk_Escola.ColumnName = "FK_Escola"
                colvarFk_Escola.DataType = DbType.Int32
                colvarFk_Escola.MaxLength = 0
                colvarFk_Escola.AutoIncrement = False
                colvarFk_Escola.IsNullable = True
                colvarFk_Escola.IsPrimaryKey = False
                colvarFk_Escola.IsForeignKey = False
                colvarFk_Escola.IsReadOnly = False
                schema.Columns.Add(colvarFk_Escola)

                Dim colvarAno As New TableSchema.TableColumn(schema)
                colvarAno.ColumnName = "Ano"
                colvarAno.DataType = DbType.Int32
                colvarAno.MaxLength = 0
                colvarAno.AutoIncrement = False
                colvarAno.IsNullable = True
                colvarAno.IsPrimaryKey = False
                colvarAno.IsForeignKey = False
                colvarAno.IsReadOnly = False
                schema.Columns.Add(colvarAno)

                Dim colvarMes As New TableSchema.TableColumn(schema)
                colvarMes.ColumnName = "Mes"
                colvarMes.DataType = DbType.Int32
                colvarMes.MaxLength = 0
                colvarMes.AutoIncrement = False
                colvarMes.IsNullable = True
                colvarMes.IsPrimaryKey = False
                colvarMes.IsForeignKey = False
                colvarMes.IsReadOnly = False
                schema.Columns.Add(colvarMes)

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
                ' CreatedBy and ModifiedBy are ANSI strings capped at 255 characters; the other
                ' columns have fixed-size types and MaxLength 0.
                colvarCreatedBy.MaxLength = 255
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
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                ' The Schema property tests BaseSchema to decide whether to build, so it is
                ' assigned here before the provider registration.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("FicheiroSS", schema)
            End If

        End Sub

        ''' <summary>
        ''' Returns a new Query over this table, building the schema first if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)

        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' Each value property is serialized as an XML attribute carrying its own name.
        ''' </summary>
        <XmlAttribute("Pk_FicheiroSS")> _
        Public Property Pk_FicheiroSS() As Int32
            Get
                Return GetColumnValue(Of Int32)(Columns.Pk_FicheiroSS)

            End Get
            Set(ByVal Value As Int32)
                SetColumnValue(Columns.Pk_FicheiroSS, Value)

            End Set
        End Property

        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola() As Int32
            Get
                ' A null FK_Escola reads as 0, so 0 and null look the same through this property;
                ' Fk_EscolaHasValue tells them apart.
                Dim temp As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_Escola)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value

                End If
            End Get
            Set(ByVal Value As Int32)
                SetColumnValue(Columns.Fk_Escola, Value)

            End Set
        End Property

        ''' <summary>
        ''' Exposes whether FK_Escola is null and is left out of XML serialization, which carries
        ''' only Fk_Escola.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                If GetColumnValue(Of Int32?)(Columns.Fk_Escola) Is Nothing Then
                    Return False
                Else
                    Return True

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Int32?)(Columns.Fk_Escola)
                ' Setting False stores null. Setting True writes 0 only when the column is null,
                ' so an existing value such as 12 is kept.
                If Not value Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.Fk_Escola, 0)

                End If
            End Set
        End Property

        <XmlAttribute("Ano")> _
        Public Property Ano() As Int32
            Get
                Dim temp As Int32? = GetColumnValue(Of Int32?)(Columns.Ano)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value

                End If
            End Get
            Set(ByVal Value As Int32)
                SetColumnValue(Columns.Ano, Value)

            End Set
        End Property

        <XmlIgnore()> _
        Public Property AnoHasValue() As Boolean
            Get
                If GetColumnValue(Of Int32?)(Columns.Ano) Is Nothing Then
                    Return False
                Else
                    Return True

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Int32?)(Columns.Ano)
                If Not value Then
                    SetColumnValue(Columns.Ano, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.Ano, 0)

                End If
            End Set
        End Property

        <XmlAttribute("Mes")> _
        Public Property Mes() As Int32
            Get
                Dim temp As Int32? = GetColumnValue(Of Int32?)(Columns.Mes)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value

                End If
            End Get
            Set(ByVal Value As Int32)
                SetColumnValue(Columns.Mes, Value)

            End Set
        End Property

        <XmlIgnore()> _
        Public Property MesHasValue() As Boolean
            Get
                If GetColumnValue(Of Int32?)(Columns.Mes) Is Nothing Then
                    Return False
                Else
                    Return True

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Int32?)(Columns.Mes)
                If Not value Then
                    SetColumnValue(Columns.Mes, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.Mes, 0)

                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim propertyValue As DateTime
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not temp.HasValue Then
                    ' A null CreatedOn reads as 1 January 1900, the same placeholder that
                    ' CreatedOnHasValue writes when set to True.
                    propertyValue = New DateTime(1900, 1, 1)
                Else
                    propertyValue = temp.Value
                End If
                Return propertyValue

            End Get
            Set(ByVal Value As DateTime)
                SetColumnValue(Columns.CreatedOn, Value)

            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                    Return False
                Else
                    Return True

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And temp Is Nothing Then
                    ' Setting True on a null CreatedOn stores midnight on 1 January 1900; a value
                    ' that is already there is left unchanged.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1, 0, 0, 0, 0))

                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' The string is returned as stored and can be Nothing, unlike the value-typed
                ' properties, which map null to a default.
                Return GetColumnValue(Of String)(Columns.CreatedBy)

            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.CreatedBy, Value)

            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim propertyValue As DateTime
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not temp.HasValue Then
                    propertyValue = New DateTime(1900, 1, 1)
                Else
                    propertyValue = temp.Value
                End If
                Return propertyValue

            End Get
            Set(ByVal Value As DateTime)
                SetColumnValue(Columns.ModifiedOn, Value)

            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                    Return False
                Else
                    Return True

                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1, 0, 0, 0, 0))

                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)

            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.ModifiedBy, Value)

            End Set
        End Property

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Aggregate Properties"


#End Region

#Region "Active Record Methods"

        ''' <summary>
        ''' Builds and saves a new row from the given values; no key is passed because the database
        ''' assigns it.
        ''' </summary>
        Public Overloads Shared Sub Insert(ByVal varFk_Escola As Int32, ByVal varAno As Int32, ByVal varMes As Int32, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' The parameterless constructor applies defaults and calls MarkNew, so the Save below
            ' inserts a row.
            Dim item As New Ficheiross()

            item.Fk_Escola = varFk_Escola
            item.Ano = varAno
            item.Mes = varMes
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' The user name passed to Save comes from the web request's user when there is an HTTP
            ' context, otherwise from the thread principal, so the call also works outside
            ' ASP.NET.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Builds the record entirely from the arguments, key included, without loading the stored
        ''' row first; every column value therefore comes from the caller.
        ''' </summary>
        Public Overloads Shared Sub Update(ByVal varPk_FicheiroSS As Int32, ByVal varFk_Escola As Int32, ByVal varAno As Int32, ByVal varMes As Int32, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New Ficheiross()

            item.Pk_FicheiroSS = varPk_FicheiroSS
            item.Fk_Escola = varFk_Escola
            item.Ano = varAno
            item.Mes = varMes
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' Clearing IsNew after the constructor's MarkNew makes Save treat the record as the
            ' existing row identified by Pk_FicheiroSS instead of inserting it.
            item.IsNew = False

            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Schema Accessor"

        Public Shared ReadOnly Property Pk_FicheiroSSColumn() As TableSchema.TableColumn
            Get
                ' Index 0 is PK_FicheiroSS only because it is added first in GetTableSchema; the
                ' accessors below follow the same order.
                Return Schema.Columns(0)

            End Get
        End Property

        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)

            End Get
        End Property

        Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)

            End Get
        End Property

        Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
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

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Column names exactly as the schema declares them; the properties pass these names to
        ''' GetColumnValue and SetColumnValue.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one non-shared member, and this field
            ''' is that member.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_FicheiroSS As String = "PK_FicheiroSS"
            Public Shared Fk_Escola As String = "FK_Escola"
            Public Shared Ano As String = "Ano"
            Public Shared Mes As String = "Mes"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure

#End Region

    End Class
#End Region

End Namespace
