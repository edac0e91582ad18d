Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_Configuracao table;
    ''' it holds the columns that this project's code reads.
    ''' </summary>
    <Serializable()> _
    Public Class Configuracao
        Inherits ActiveRecord(Of Configuracao)

        ''' <summary>
        ''' A new Configuracao starts with schema defaults and is marked new, so Save inserts a row
        ''' and the database fills PK_Configuracao.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            SetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Loads the D_Configuracao row whose PK_Configuracao equals keyID, after SetSQLProps has
        ''' registered the columns the properties read.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            LoadByKey(keyID)
        End Sub

        Protected Shared Sub SetSQLProps()
            If Not IsSchemaInitialized Then
                Dim schema As New TableSchema.Table("D_Configuracao", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.SchemaName = "dbo"
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PK_Configuracao", .DataType = DbType.Int32, .AutoIncrement = True, .IsPrimaryKey = True})
                ' The five settings columns all allow null; the text ones are AnsiString, so their
                ' values go to the provider as non-Unicode strings.
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "SMTP", .DataType = DbType.AnsiString, .IsNullable = True})
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "LoginSMTP", .DataType = DbType.AnsiString, .IsNullable = True})
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PasswSMTP", .DataType = DbType.AnsiString, .IsNullable = True})
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "PortaSMTP", .DataType = DbType.Int32, .IsNullable = True})
                schema.Columns.Add(New TableSchema.TableColumn(schema) With {.ColumnName = "SMTPEnableSSL", .DataType = DbType.Boolean, .IsNullable = True})
                BaseSchema = schema
                ' Registering the schema with the provider makes the table reachable by name in
                ' queries.
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_Configuracao", schema)
            End If
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Builds the schema on demand, so static callers get it before any Configuracao is
                ' constructed.
                SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Every property here maps to one column through a name in Columns, and XmlAttribute makes
        ''' XML serialization write it as an attribute rather than an element.
        ''' </summary>
        <XmlAttribute("Pk_Configuracao")> _
        Public Property Pk_Configuracao As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Configuracao)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Configuracao, value)
            End Set
        End Property

        <XmlAttribute("Smtp")> _
        Public Property Smtp As String
            Get
                ' Columns.Smtp holds "SMTP", so this reads the SMTP column even though the
                ' property name differs in case.
                Return GetColumnValue(Of String)(Columns.Smtp)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Smtp, value)
            End Set
        End Property

        <XmlAttribute("LoginSMTP")> _
        Public Property LoginSMTP As String
            Get
                Return GetColumnValue(Of String)(Columns.LoginSMTP)
            End Get
            Set(ByVal value As String)
                ' Like the other setters, this goes through SetColumnValue, which records the
                ' change so the next Save writes it.
                SetColumnValue(Columns.LoginSMTP, value)
            End Set
        End Property

        <XmlAttribute("PasswSMTP")> _
        Public Property PasswSMTP As String
            Get
                Return GetColumnValue(Of String)(Columns.PasswSMTP)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.PasswSMTP, value)
            End Set
        End Property

        <XmlAttribute("PortaSMTP")> _
        Public Property PortaSMTP As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.PortaSMTP)
            End Get
            Set(ByVal value As Integer)
                ' Stored in an Int32 column, so any Integer value fits.
                SetColumnValue(Columns.PortaSMTP, value)
            End Set
        End Property

        <XmlAttribute("SMTPEnableSSL")> _
        Public Property SMTPEnableSSL As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.SMTPEnableSSL)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.SMTPEnableSSL, value)
            End Set
        End Property

        ''' <summary>
        ''' A Visual Basic structure needs an instance member, so x exists only for that; the shared
        ''' strings are the column names passed to GetColumnValue and SetColumnValue and must match
        ''' those added in SetSQLProps.
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            Shared Pk_Configuracao As String = "PK_Configuracao"
            Shared Smtp As String = "SMTP"
            Shared LoginSMTP As String = "LoginSMTP"
            Shared PasswSMTP As String = "PasswSMTP"
            Shared PortaSMTP As String = "PortaSMTP"
            Shared SMTPEnableSSL As String = "SMTPEnableSSL"
        End Structure
    End Class
End Namespace
