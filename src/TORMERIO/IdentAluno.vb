Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO
    ''' <summary>
    ''' ActiveRecord class which wraps the I_IdentAluno table.
    ''' </summary>
    <Serializable()> _
    Public Class IdentAluno
        Inherits ActiveRecord(Of IdentAluno)
        ''' <summary>
        ''' Creates an unsaved record. The schema comes first because SetDefaults walks its column
        ''' list, and MarkNew makes a later Save insert a row instead of updating one.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Fetches the row whose PK_IdentAluno equals keyID. LoadByKey needs the schema, which is
        ''' why the three calls run in this order.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            Me.SetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Builds the shared schema on demand, so code can read the I_IdentAluno column list before
        ''' any record is constructed.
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
            ' The build runs only while the schema is uninitialized. All instances then share the
            ' single BaseSchema set at the end of this block.
            If Not IsSchemaInitialized Then
                ' Uses the same provider name as DB and the other record classes, so reads and
                ' writes of this table go through that provider.
                Dim schema As New TableSchema.Table("I_IdentAluno", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim colvarPk_IdentAluno As New TableSchema.TableColumn(schema)
                colvarPk_IdentAluno.ColumnName = "PK_IdentAluno"
                colvarPk_IdentAluno.DataType = DbType.Int32
                colvarPk_IdentAluno.AutoIncrement = True
                ' AutoIncrement marks the key as database-generated, so a record made with New()
                ' gets its Pk_IdentAluno from the insert, not from the caller.
                colvarPk_IdentAluno.IsNullable = False
                colvarPk_IdentAluno.IsPrimaryKey = True
                schema.Columns.Add(colvarPk_IdentAluno)

                ' Text columns use AnsiString, a non-Unicode string type. MaxLength is the
                ' declared limit: a NOME of 256 characters is one longer than the 255 recorded
                ' here.
                Dim colvarNome As New TableSchema.TableColumn(schema)
                colvarNome.ColumnName = "NOME"
                colvarNome.DataType = DbType.AnsiString
                colvarNome.MaxLength = 255
                ' Every column after the key is declared nullable, so, as declared here, a row
                ' needs no value beyond the generated key.
                colvarNome.IsNullable = True
                schema.Columns.Add(colvarNome)

                Dim colvarResidencia As New TableSchema.TableColumn(schema)
                colvarResidencia.ColumnName = "RESIDENCIA"
                colvarResidencia.DataType = DbType.AnsiString
                colvarResidencia.MaxLength = 255
                colvarResidencia.IsNullable = True
                schema.Columns.Add(colvarResidencia)

                ' TELEFONE1 allows 20 characters, while FAX and Telemovel below allow 15. A 16- to
                ' 20-character number fits TELEFONE1 but exceeds the declared length of the other
                ' two.
                Dim colvarTELEFONE1 As New TableSchema.TableColumn(schema)
                colvarTELEFONE1.ColumnName = "TELEFONE1"
                colvarTELEFONE1.DataType = DbType.AnsiString
                colvarTELEFONE1.MaxLength = 20
                colvarTELEFONE1.IsNullable = True
                schema.Columns.Add(colvarTELEFONE1)

                Dim colvarFax As New TableSchema.TableColumn(schema)
                colvarFax.ColumnName = "FAX"
                colvarFax.DataType = DbType.AnsiString
                colvarFax.MaxLength = 15
                colvarFax.IsNullable = True
                schema.Columns.Add(colvarFax)

                ' The three ID_ columns are nullable Int32 values with no MaxLength. This schema
                ' records no foreign-key table for any of them.
                Dim colvarId_Nacionalidade As New TableSchema.TableColumn(schema)
                colvarId_Nacionalidade.ColumnName = "ID_Nacionalidade"
                colvarId_Nacionalidade.DataType = DbType.Int32
                colvarId_Nacionalidade.IsNullable = True
                schema.Columns.Add(colvarId_Nacionalidade)

                Dim colvarId_Codigo_Postal As New TableSchema.TableColumn(schema)
                colvarId_Codigo_Postal.ColumnName = "ID_Codigo_Postal"
                colvarId_Codigo_Postal.DataType = DbType.Int32
                colvarId_Codigo_Postal.IsNullable = True
                schema.Columns.Add(colvarId_Codigo_Postal)

                ' ID_NaturalidadePais follows the same pattern as ID_Nacionalidade: a plain
                ' integer column, read through an Integer property below.
                Dim colvarId_NaturalidadePais As New TableSchema.TableColumn(schema)
                colvarId_NaturalidadePais.ColumnName = "ID_NaturalidadePais"
                colvarId_NaturalidadePais.DataType = DbType.Int32
                colvarId_NaturalidadePais.IsNullable = True
                schema.Columns.Add(colvarId_NaturalidadePais)

                Dim colvarTelemovel As New TableSchema.TableColumn(schema)
                colvarTelemovel.ColumnName = "Telemovel"
                colvarTelemovel.DataType = DbType.AnsiString
                colvarTelemovel.MaxLength = 15
                colvarTelemovel.IsNullable = True
                schema.Columns.Add(colvarTelemovel)

                ' NFiscal is stored as Int32, so it holds values up to 2147483647. Leading zeros
                ' are lost, e.g. 012345678 is kept as 12345678.
                Dim colvarNFiscal As New TableSchema.TableColumn(schema)
                colvarNFiscal.ColumnName = "NFiscal"
                colvarNFiscal.DataType = DbType.Int32
                colvarNFiscal.IsNullable = True
                schema.Columns.Add(colvarNFiscal)

                ' The parent address and postal-code columns, from MoradaPai to CPLocalidadeMae,
                ' form matching Pai and Mae sets of four, and each declares a length of 8000.
                Dim colvarMoradaPai As New TableSchema.TableColumn(schema)
                colvarMoradaPai.ColumnName = "MoradaPai"
                colvarMoradaPai.DataType = DbType.AnsiString
                colvarMoradaPai.MaxLength = 8000
                colvarMoradaPai.IsNullable = True
                schema.Columns.Add(colvarMoradaPai)

                Dim colvarCP4Pai As New TableSchema.TableColumn(schema)
                colvarCP4Pai.ColumnName = "CP4Pai"
                colvarCP4Pai.DataType = DbType.AnsiString
                colvarCP4Pai.MaxLength = 8000
                colvarCP4Pai.IsNullable = True
                schema.Columns.Add(colvarCP4Pai)

                Dim colvarCP3Pai As New TableSchema.TableColumn(schema)
                colvarCP3Pai.ColumnName = "CP3Pai"
                colvarCP3Pai.DataType = DbType.AnsiString
                colvarCP3Pai.MaxLength = 8000
                colvarCP3Pai.IsNullable = True
                schema.Columns.Add(colvarCP3Pai)

                Dim colvarCPLocalidadePai As New TableSchema.TableColumn(schema)
                colvarCPLocalidadePai.ColumnName = "CPLocalidadePai"
                colvarCPLocalidadePai.DataType = DbType.AnsiString
                colvarCPLocalidadePai.MaxLength = 8000
                colvarCPLocalidadePai.IsNullable = True
                schema.Columns.Add(colvarCPLocalidadePai)

                Dim colvarMoradaMae As New TableSchema.TableColumn(schema)
                colvarMoradaMae.ColumnName = "MoradaMae"
                colvarMoradaMae.DataType = DbType.AnsiString
                colvarMoradaMae.MaxLength = 8000
                colvarMoradaMae.IsNullable = True
                schema.Columns.Add(colvarMoradaMae)

                Dim colvarCP4Mae As New TableSchema.TableColumn(schema)
                colvarCP4Mae.ColumnName = "CP4Mae"
                colvarCP4Mae.DataType = DbType.AnsiString
                colvarCP4Mae.MaxLength = 8000
                colvarCP4Mae.IsNullable = True
                schema.Columns.Add(colvarCP4Mae)

                Dim colvarCP3Mae As New TableSchema.TableColumn(schema)
                colvarCP3Mae.ColumnName = "CP3Mae"
                colvarCP3Mae.DataType = DbType.AnsiString
                colvarCP3Mae.MaxLength = 8000
                colvarCP3Mae.IsNullable = True
                schema.Columns.Add(colvarCP3Mae)

                Dim colvarCPLocalidadeMae As New TableSchema.TableColumn(schema)
                colvarCPLocalidadeMae.ColumnName = "CPLocalidadeMae"
                colvarCPLocalidadeMae.DataType = DbType.AnsiString
                colvarCPLocalidadeMae.MaxLength = 8000
                colvarCPLocalidadeMae.IsNullable = True
                schema.Columns.Add(colvarCPLocalidadeMae)

                ' Both birth dates are nullable DateTime columns. Like the address block above,
                ' they have entries in Columns but no typed property, so they are read and written
                ' through GetColumnValue and SetColumnValue by those names.
                Dim colvarDataNascimento_Pai As New TableSchema.TableColumn(schema)
                colvarDataNascimento_Pai.ColumnName = "DataNascimento_Pai"
                colvarDataNascimento_Pai.DataType = DbType.DateTime
                colvarDataNascimento_Pai.IsNullable = True
                schema.Columns.Add(colvarDataNascimento_Pai)

                Dim colvarDataNascimento_Mae As New TableSchema.TableColumn(schema)
                colvarDataNascimento_Mae.ColumnName = "DataNascimento_Mae"
                colvarDataNascimento_Mae.DataType = DbType.DateTime
                colvarDataNascimento_Mae.IsNullable = True
                schema.Columns.Add(colvarDataNascimento_Mae)

                ' BaseSchema is assigned only after every column has been added, so the exposed
                ' schema is complete. The provider then knows the table as I_IdentAluno.
                BaseSchema = schema
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("I_IdentAluno", schema)
            End If
        End Sub
#End Region

#Region "Props"
        ''' <summary>
        ''' Each property reads and writes the column store under its Columns name. The XmlAttribute
        ''' name, such as Nome for the column NOME, is what serialized output uses.
        ''' </summary>
        <XmlAttribute("Pk_IdentAluno")> _
        Public Property Pk_IdentAluno() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_IdentAluno)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_IdentAluno, value)
            End Set
        End Property

        <XmlAttribute("Nome")> _
        Public Property Nome() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(ByVal value As String)
                ' The setter hands the string straight to the column store. The 255-character
                ' limit from the schema is not checked here.
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property

        <XmlAttribute("Residencia")> _
        Public Property Residencia() As String
            Get
                Return GetColumnValue(Of String)(Columns.Residencia)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Residencia, value)
            End Set
        End Property

        ''' <summary>
        ''' This property keeps the column's upper-case spelling, TELEFONE1, for both its name and
        ''' its XML attribute, unlike Nome and Residencia.
        ''' </summary>
        <XmlAttribute("TELEFONE1")> _
        Public Property TELEFONE1() As String
            Get
                Return GetColumnValue(Of String)(Columns.TELEFONE1)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TELEFONE1, value)
            End Set
        End Property

        <XmlAttribute("Fax")> _
        Public Property Fax() As String
            Get
                Return GetColumnValue(Of String)(Columns.Fax)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Fax, value)
            End Set
        End Property

        ''' <summary>
        ''' The getter converts the stored ID_Nacionalidade value to Integer through
        ''' GetColumnValue(Of Integer). The setter stores whatever Integer it is given.
        ''' </summary>
        <XmlAttribute("Id_Nacionalidade")> _
        Public Property Id_Nacionalidade() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id_Nacionalidade)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id_Nacionalidade, value)
            End Set
        End Property

        <XmlAttribute("Id_Codigo_Postal")> _
        Public Property Id_Codigo_Postal() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id_Codigo_Postal)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id_Codigo_Postal, value)
            End Set
        End Property

        <XmlAttribute("Id_NaturalidadePais")> _
        Public Property Id_NaturalidadePais() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id_NaturalidadePais)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id_NaturalidadePais, value)
            End Set
        End Property

        <XmlAttribute("Telemovel")> _
        Public Property Telemovel() As String
            Get
                Return GetColumnValue(Of String)(Columns.Telemovel)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Telemovel, value)
            End Set
        End Property

        ''' <summary>
        ''' Read and written as Integer, so any Int32 value, such as the 12345678 example above,
        ''' fits the column exactly.
        ''' </summary>
        <XmlAttribute("NFiscal")> _
        Public Property NFiscal() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.NFiscal)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NFiscal, value)
            End Set
        End Property
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the shared column-name strings. Each value must equal a ColumnName set in
        ''' GetTableSchema, e.g. Nome is "NOME", because lookups use the database spelling rather
        ''' than the property name.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must contain an instance field, so x exists only to make
            ''' Columns valid. Nothing reads it.
            ''' </summary>
            Dim x As Int32
            Public Shared Pk_IdentAluno As String = "PK_IdentAluno"
            Public Shared Nome As String = "NOME"
            Public Shared Residencia As String = "RESIDENCIA"
            Public Shared TELEFONE1 As String = "TELEFONE1"
            Public Shared Fax As String = "FAX"
            Public Shared Id_Nacionalidade As String = "ID_Nacionalidade"
            Public Shared Id_Codigo_Postal As String = "ID_Codigo_Postal"
            Public Shared Id_NaturalidadePais As String = "ID_NaturalidadePais"
            Public Shared Telemovel As String = "Telemovel"
            Public Shared NFiscal As String = "NFiscal"
            ''' <summary>
            ''' The names from here to the end belong to columns with no typed property. Use them
            ''' with the base accessors, e.g. GetColumnValue(Of String)(Columns.MoradaPai).
            ''' </summary>
            Public Shared MoradaPai As String = "MoradaPai"
            Public Shared CP4Pai As String = "CP4Pai"
            Public Shared CP3Pai As String = "CP3Pai"
            Public Shared CPLocalidadePai As String = "CPLocalidadePai"
            Public Shared MoradaMae As String = "MoradaMae"
            Public Shared CP4Mae As String = "CP4Mae"
            Public Shared CP3Mae As String = "CP3Mae"
            Public Shared CPLocalidadeMae As String = "CPLocalidadeMae"
            Public Shared DataNascimento_Pai As String = "DataNascimento_Pai"
            Public Shared DataNascimento_Mae As String = "DataNascimento_Mae"
        End Structure
#End Region
    End Class

End Namespace
