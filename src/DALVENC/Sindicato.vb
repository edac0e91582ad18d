' Maps rows of the dbo "Sindicatos" table, reached through the "SubSonicProviderVencimentosP" data
' provider, to objects built on SubSonic's ActiveRecord. Every constructor first builds and
' registers the table schema, which is held once in BaseSchema and shared by all instances, so
' loads, queries and saves can resolve column names. Each property reads or writes one column
' value by the name kept in the Columns structure. The shared Insert and Update helpers fill a
' fresh record from their arguments and save it under the current user's name, taken from the web
' request when one exists and from the thread principal otherwise.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALVENC

    <Serializable> Public Class Sindicato
        Inherits ActiveRecord(Of Sindicato)

#Region "Constructors"

        ''' <summary>
        ''' Builds an unsaved record. The schema is ensured first, then column defaults are applied
        ''' through SetDefaults, and MarkNew makes a later Save insert a row.
        ''' </summary>
        Public Sub New()

            Me.SetSQLProps()

            Me.InitSetDefaults()

            Me.MarkNew()

        End Sub


        ''' <summary>
        ''' Passing True applies ForceDefaults instead of SetDefaults, while passing False applies
        ''' no defaults at all. In both cases the record is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)

            Me.SetSQLProps()

            If useDatabaseDefaults Then
                Me.ForceDefaults()
            End If

            Me.MarkNew()

        End Sub

        Private Sub InitSetDefaults()

            Me.SetDefaults()

        End Sub

        ''' <summary>
        ''' Loads the row whose primary key, NUMERO, equals keyID. Defaults are applied before
        ''' LoadByKey fills the columns from the stored row.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)

            Me.SetSQLProps()
            InitSetDefaults()
            Me.LoadByKey(keyID)

        End Sub

        ''' <summary>
        ''' Loads a row by matching one column against columnValue; the column is named as in the
        ''' Columns structure.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)

            Me.SetSQLProps()
            InitSetDefaults()
            Me.LoadByParam(columnName, columnValue)

        End Sub

#End Region

#Region "Schema and Querying"

        ''' <summary>
        ''' Only forwards to GetTableSchema. The constructors call it so the schema exists before
        ''' any default, load or save touches the columns.
        ''' </summary>
        Protected Shared Sub SetSQLProps()

            GetTableSchema()

        End Sub

        ''' <summary>
        ''' Builds the schema on first access if no constructor has run yet, so shared callers such
        ''' as CreateQuery and the column properties can use it directly.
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

            ' The IsSchemaInitialized guard keeps the build and the provider registration to a
            ' single run, and later calls do nothing.
            If Not IsSchemaInitialized Then

                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("Sindicatos", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarNumero As New TableSchema.TableColumn(schema)
                ' The order in which columns are added fixes their positions, and the NumeroColumn
                ' to EmailColumn properties read them by index, from 0 for NUMERO through 6 for
                ' Email. Inserting or reordering a column here shifts those indexes.
                colvarNumero.ColumnName = "NUMERO"
                colvarNumero.DataType = DbType.Int32
                colvarNumero.MaxLength = 0
                ' NUMERO is the auto-incremented, non-null primary key, so the database assigns it
                ' on insert and Insert never sets it.
                colvarNumero.AutoIncrement = True
                colvarNumero.IsNullable = False
                colvarNumero.IsPrimaryKey = True
                colvarNumero.IsForeignKey = False
                colvarNumero.IsReadOnly = False
                schema.Columns.Add(colvarNumero)

                Dim colvarNome As New TableSchema.TableColumn(schema)
                colvarNome.ColumnName = "NOME"
                ' Text columns are ANSI strings. Nome and NConta allow 50 characters, and Morada,
                ' Morada2 and Email allow 255.
                colvarNome.DataType = DbType.AnsiString
                colvarNome.MaxLength = 50
                colvarNome.AutoIncrement = False
                colvarNome.IsNullable = True
                colvarNome.IsPrimaryKey = False
                colvarNome.IsForeignKey = False
                colvarNome.IsReadOnly = False
                schema.Columns.Add(colvarNome)

                Dim colvarNConta As New TableSchema.TableColumn(schema)
                colvarNConta.ColumnName = "NConta"
                colvarNConta.DataType = DbType.AnsiString
                colvarNConta.MaxLength = 50
                colvarNConta.AutoIncrement = False
                colvarNConta.IsNullable = True
                colvarNConta.IsPrimaryKey = False
                colvarNConta.IsForeignKey = False
                colvarNConta.IsReadOnly = False
                schema.Columns.Add(colvarNConta)

                Dim colvarMorada As New TableSchema.TableColumn(schema)
                colvarMorada.ColumnName = "Morada"
                colvarMorada.DataType = DbType.AnsiString
                colvarMorada.MaxLength = 255
                colvarMorada.AutoIncrement = False
                colvarMorada.IsNullable = True
                colvarMorada.IsPrimaryKey = False
                colvarMorada.IsForeignKey = False
                colvarMorada.IsReadOnly = False
                schema.Columns.Add(colvarMorada)

                Dim colvarMorada2 As New TableSchema.TableColumn(schema)
                colvarMorada2.ColumnName = "Morada2"
                colvarMorada2.DataType = DbType.AnsiString
                colvarMorada2.MaxLength = 255
                colvarMorada2.AutoIncrement = False
                colvarMorada2.IsNullable = True
                colvarMorada2.IsPrimaryKey = False
                colvarMorada2.IsForeignKey = False
                colvarMorada2.IsReadOnly = False
                schema.Columns.Add(colvarMorada2)

                Dim colvarIDCodigoPostal As New TableSchema.TableColumn(schema)
                colvarIDCodigoPostal.ColumnName = "IDCodigoPostal"
                colvarIDCodigoPostal.DataType = DbType.Int32
                colvarIDCodigoPostal.MaxLength = 0
                colvarIDCodigoPostal.AutoIncrement = False
                ' IDCodigoPostal is the only nullable integer column, which is why the property
                ' pair below keeps its value apart from whether it is set.
                colvarIDCodigoPostal.IsNullable = True
                colvarIDCodigoPostal.IsPrimaryKey = False
                colvarIDCodigoPostal.IsForeignKey = False
                colvarIDCodigoPostal.IsReadOnly = False
                schema.Columns.Add(colvarIDCodigoPostal)

                Dim colvarEmail As New TableSchema.TableColumn(schema)
                colvarEmail.ColumnName = "Email"
                colvarEmail.DataType = DbType.AnsiString
                colvarEmail.MaxLength = 255
                colvarEmail.AutoIncrement = False
                colvarEmail.IsNullable = True
                colvarEmail.IsPrimaryKey = False
                colvarEmail.IsForeignKey = False
                colvarEmail.IsReadOnly = False
                schema.Columns.Add(colvarEmail)

                ' Registering the schema with the provider under "Sindicatos" lets queries built
                ' from it be run later.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("Sindicatos", schema)
            End If

        End Sub

        ''' <summary>
        ''' Starts a query over this table. Reading Schema guarantees the schema is built before the
        ''' Query is created.
        ''' </summary>
        Public Shared Function CreateQuery() As Query

            Return New Query(Schema)

        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' XmlAttribute makes each column property serialize as an XML attribute of the element.
        ''' </summary>
        <XmlAttribute("Numero")>
        Public Property Numero() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Numero)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Numero, value)
            End Set
        End Property

        <XmlAttribute("Nome")>
        Public Property Nome() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property

        <XmlAttribute("NConta")>
        Public Property NConta() As String
            Get
                Return GetColumnValue(Of String)(Columns.NConta)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NConta, value)
            End Set
        End Property

        <XmlAttribute("Morada")>
        Public Property Morada() As String
            Get
                Return GetColumnValue(Of String)(Columns.Morada)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Morada, value)
            End Set
        End Property

        <XmlAttribute("Morada2")>
        Public Property Morada2() As String
            Get
                Return GetColumnValue(Of String)(Columns.Morada2)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Morada2, value)
            End Set
        End Property

        <XmlAttribute("IDCodigoPostal")>
        Public Property IDCodigoPostal() As Integer
            Get
                ' A null column comes back as 0 through GetValueOrDefault, so 0 and null read
                ' alike. Check IDCodigoPostalHasValue to tell them apart.
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDCodigoPostal).GetValueOrDefault()
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.IDCodigoPostal, value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML, so serialization carries only IDCodigoPostal itself.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IDCodigoPostalHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDCodigoPostal).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim theVar = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDCodigoPostal)
                ' False clears the column to null. True sets it to 0 only when it is null and
                ' leaves an existing value alone: with the column null, setting True gives 0, and
                ' with it at 12, setting True keeps 12.
                If Not value Then
                    SetColumnValue(Columns.IDCodigoPostal, Nothing)
                ElseIf value And Not theVar.HasValue Then
                    SetColumnValue(Columns.IDCodigoPostal, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Email")>
        Public Property Email() As String
            Get
                Return GetColumnValue(Of String)(Columns.Email)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Email, value)
            End Set
        End Property

#End Region

#Region "Inserts and Updates"

        ''' <summary>
        ''' Creates and saves a new row, leaving NUMERO for the database to assign. IDCodigoPostal
        ''' is always written, so a row inserted here never has a null postal code id.
        ''' </summary>
        Public Shared Sub Insert(ByVal varNome As String, ByVal varNConta As String, ByVal varMorada As String, ByVal varMorada2 As String, ByVal varIDCodigoPostal As Integer, ByVal varEmail As String)

            Dim item As New Sindicato()

            item.Nome = varNome

            item.NConta = varNConta

            item.Morada = varMorada

            item.Morada2 = varMorada2

            item.IDCodigoPostal = varIDCodigoPostal

            item.Email = varEmail

            ' HttpContext.Current exists only while a web request is being served. Outside one,
            ' the thread principal supplies the user name passed to Save.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub


        ''' <summary>
        ''' Saves changes to the row with key varNumero without loading it first, so every column
        ''' value comes from the arguments rather than from the stored row.
        ''' </summary>
        Public Shared Sub Update(ByVal varNumero As Integer, ByVal varNome As String, ByVal varNConta As String, ByVal varMorada As String, ByVal varMorada2 As String, ByVal varIDCodigoPostal As Integer, ByVal varEmail As String)

            Dim item As New Sindicato()

            item.Numero = varNumero

            item.Nome = varNome

            item.NConta = varNConta

            item.Morada = varMorada

            item.Morada2 = varMorada2

            item.IDCodigoPostal = varIDCodigoPostal

            item.Email = varEmail

            ' Clearing IsNew makes Save issue an update for the given NUMERO instead of an insert,
            ' because the constructor had marked the record new.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub


#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' These shared properties return schema columns by position and rely on the add order in
        ''' GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property NumeroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property NContaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property MoradaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Morada2Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property IDCodigoPostalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property EmailColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        ''' <summary>
        ''' Holds the database column names used by every property getter and setter. Each must
        ''' match the ColumnName given in GetTableSchema, including its case.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Numero As String = "NUMERO"
            Public Shared Nome As String = "NOME"
            Public Shared NConta As String = "NConta"
            Public Shared Morada As String = "Morada"
            Public Shared Morada2 As String = "Morada2"
            Public Shared IDCodigoPostal As String = "IDCodigoPostal"
            Public Shared Email As String = "Email"
        End Structure

#End Region

    End Class

End Namespace
