' Maps one row of the Pessoal_AtualizacaoDadosFormacaoes table, reached through the
' "SubSonicProviderImagens" provider, onto a SubSonic ActiveRecord, and adds a list class for
' Pessoal_AvaliacaoDesempAulasOB with an in-memory filter. Every constructor first calls
' SetSQLProps, which runs GetTableSchema. GetTableSchema builds the column list once, keeps it in
' BaseSchema and registers it with the provider. The typed properties read and write values
' through GetColumnValue and SetColumnValue, keyed by the name strings in the Columns structure.
' The shared Insert and Update helpers fill in a fresh instance and save it under the current
' user's name. The shared xxxColumn accessors pick schema columns by their position, so they
' depend on the order in which GetTableSchema adds them.
Imports System.Reflection
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALIMAGENS
''' <summary>
''' Strongly-typed ActiveRecord for the Pessoal_AtualizacaoDadosFormacaoes table.
''' </summary>
<Serializable> _
Public Class Pessoal_AtualizacaoDadosFormacao
    Inherits ActiveRecord(Of Pessoal_AtualizacaoDadosFormacao)

    ''' <summary>
    ''' The schema is set up before SetDefaults runs, so the column list exists when defaults are
    ''' applied. MarkNew then flags the record so that a later Save inserts a row rather than
    ''' updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MyBase.MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the other constructors, this one never calls InitSetDefaults. When
    ''' useDatabaseDefaults is True, ForceDefaults is used instead. When it is False, no defaults of
    ''' either kind are applied before the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            MyBase.ForceDefaults()
        End If
        MyBase.MarkNew()
    End Sub

    ''' <summary>
    ''' Kept as a separate step so the constructors share one call for applying defaults before a
    ''' load or MarkNew.
    ''' </summary>
    Private Sub InitSetDefaults()
        Me.SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are applied first and LoadByKey then replaces them with the stored values of the
    ''' row whose primary key equals keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        MyBase.LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row whose column columnName equals columnValue. The name should be one of the
    ''' strings in the Columns structure, which match the schema's ColumnName values.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        MyBase.LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' It only forwards to GetTableSchema, which is guarded by IsSchemaInitialized. After the first
    ''' build, each constructor call therefore costs just that flag check.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first access, so shared members such as CreateQuery and the xxxColumn
    ''' accessors work even before any instance has been constructed.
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
    ''' The column description is built once and then reused. The order of the Columns.Add calls
    ''' fixes the positions used by the shared accessors further down: the primary key is at 0,
    ''' FK_AtualizacaoDados at 1, and so on through DeletedBy at 11.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            ' The table name and the provider name given here must match the ones passed to
            ' AddSchema at the end of this method, so that the provider resolves the same schema
            ' object.
            Dim tbl As TableSchema.Table = New TableSchema.Table("Pessoal_AtualizacaoDadosFormacaoes", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            tbl.Columns = New TableSchema.TableColumnCollection()
            tbl.SchemaName = "dbo"

            Dim colvarPk_PessoalAtualizacaoDadosFormcaoes As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarPk_PessoalAtualizacaoDadosFormcaoes.ColumnName = "PK_PessoalAtualizacaoDadosFormcaoes"
            colvarPk_PessoalAtualizacaoDadosFormcaoes.DataType = DbType.Int32
            colvarPk_PessoalAtualizacaoDadosFormcaoes.MaxLength = 0
            ' The key is auto-incremented by the database. For that reason Insert never assigns
            ' Pk_PessoalAtualizacaoDadosFormcaoes, and only Update sets it, to pick which row to
            ' change.
            colvarPk_PessoalAtualizacaoDadosFormcaoes.AutoIncrement = True
            colvarPk_PessoalAtualizacaoDadosFormcaoes.IsNullable = False
            colvarPk_PessoalAtualizacaoDadosFormcaoes.IsPrimaryKey = True
            colvarPk_PessoalAtualizacaoDadosFormcaoes.IsForeignKey = False
            colvarPk_PessoalAtualizacaoDadosFormcaoes.IsReadOnly = False
            tbl.Columns.Add(colvarPk_PessoalAtualizacaoDadosFormcaoes)

            Dim colvarFk_AtualizacaoDados As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarFk_AtualizacaoDados.ColumnName = "FK_AtualizacaoDados"
            colvarFk_AtualizacaoDados.DataType = DbType.Int32
            colvarFk_AtualizacaoDados.MaxLength = 0
            colvarFk_AtualizacaoDados.AutoIncrement = False
            ' The column is nullable, which is why its property reads a Nullable(Of Integer) and
            ' has a matching HasValue property.
            colvarFk_AtualizacaoDados.IsNullable = True
            colvarFk_AtualizacaoDados.IsPrimaryKey = False
            colvarFk_AtualizacaoDados.IsForeignKey = False
            colvarFk_AtualizacaoDados.IsReadOnly = False
            tbl.Columns.Add(colvarFk_AtualizacaoDados)

            Dim colvarFk_AcaoFormacao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarFk_AcaoFormacao.ColumnName = "FK_AcaoFormacao"
            colvarFk_AcaoFormacao.DataType = DbType.Int32
            colvarFk_AcaoFormacao.MaxLength = 0
            colvarFk_AcaoFormacao.AutoIncrement = False
            colvarFk_AcaoFormacao.IsNullable = True
            colvarFk_AcaoFormacao.IsPrimaryKey = False
            colvarFk_AcaoFormacao.IsForeignKey = False
            colvarFk_AcaoFormacao.IsReadOnly = False
            tbl.Columns.Add(colvarFk_AcaoFormacao)

            Dim colvarDocumento As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarDocumento.ColumnName = "Documento"
            colvarDocumento.DataType = DbType.Binary
            ' Integer.MaxValue as the length marks the binary document column as unbounded, unlike
            ' the text columns, which carry fixed limits.
            colvarDocumento.MaxLength = Integer.MaxValue
            colvarDocumento.AutoIncrement = False
            colvarDocumento.IsNullable = True
            colvarDocumento.IsPrimaryKey = False
            colvarDocumento.IsForeignKey = False
            colvarDocumento.IsReadOnly = False
            tbl.Columns.Add(colvarDocumento)

            Dim colvarNomeFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarNomeFicheiro.ColumnName = "NomeFicheiro"
            colvarNomeFicheiro.DataType = DbType.AnsiString
            ' Declared as non-Unicode text of at most 100 characters. The same limit applies to
            ' DescricaoFicheiro.
            colvarNomeFicheiro.MaxLength = 100
            colvarNomeFicheiro.AutoIncrement = False
            colvarNomeFicheiro.IsNullable = True
            colvarNomeFicheiro.IsPrimaryKey = False
            colvarNomeFicheiro.IsForeignKey = False
            colvarNomeFicheiro.IsReadOnly = False
            tbl.Columns.Add(colvarNomeFicheiro)

            Dim colvarDescricaoFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarDescricaoFicheiro.ColumnName = "DescricaoFicheiro"
            colvarDescricaoFicheiro.DataType = DbType.AnsiString
            colvarDescricaoFicheiro.MaxLength = 100
            colvarDescricaoFicheiro.AutoIncrement = False
            colvarDescricaoFicheiro.IsNullable = True
            colvarDescricaoFicheiro.IsPrimaryKey = False
            colvarDescricaoFicheiro.IsForeignKey = False
            colvarDescricaoFicheiro.IsReadOnly = False
            tbl.Columns.Add(colvarDescricaoFicheiro)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            tbl.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' The audit name columns (CreatedBy, ModifiedBy, DeletedBy) each allow up to 250
            ' non-Unicode characters.
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tbl.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            tbl.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tbl.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            tbl.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            tbl.Columns.Add(colvarDeletedBy)

            ' BaseSchema is what the Schema property returns. Registering the same table object
            ' under the table name lets the provider look it up by name as well.
            BaseSchema = tbl
            DataService.Providers("SubSonicProviderImagens").AddSchema("Pessoal_AtualizacaoDadosFormacaoes", tbl)
        End If
    End Sub

    ''' <summary>
    ''' It goes through Schema rather than BaseSchema, so a query can be created even if no record
    ''' has been built yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

    ''' <summary>
    ''' The primary key is not nullable, so it is read straight as Integer, with no HasValue
    ''' companion.
    ''' </summary>
    <XmlAttribute("Pk_PessoalAtualizacaoDadosFormcaoes")> _
    Public Property Pk_PessoalAtualizacaoDadosFormcaoes() As Integer
        Get
            Return MyBase.GetColumnValue(Of Integer)(Pessoal_AtualizacaoDadosFormacao.Columns.Pk_PessoalAtualizacaoDadosFormcaoes)
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.Pk_PessoalAtualizacaoDadosFormcaoes, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL column reads as 0, so a stored 0 and NULL look the same here; use
    ''' Fk_AtualizacaoDadosHasValue to tell them apart. The setter always writes a non-null value,
    ''' so the only way to store NULL is to set the HasValue property to False.
    ''' </summary>
    <XmlAttribute("Fk_AtualizacaoDados")> _
    Public Property Fk_AtualizacaoDados() As Integer
        Get
            Dim prop As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal_AtualizacaoDadosFormacao.Columns.Fk_AtualizacaoDados)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.Fk_AtualizacaoDados, value)
        End Set
    End Property

    ''' <summary>
    ''' Marked XmlIgnore, so it is left out of XML serialization. Setting False writes NULL. Setting
    ''' True writes 0 only when the column is currently NULL: a column holding 5 keeps 5, while a
    ''' NULL column becomes 0, which matches what the getter above already reported.
    ''' </summary>
    <XmlIgnore> _
    Public Property Fk_AtualizacaoDadosHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal_AtualizacaoDadosFormacao.Columns.Fk_AtualizacaoDados).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal_AtualizacaoDadosFormacao.Columns.Fk_AtualizacaoDados)
            If Not value Then
                MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.Fk_AtualizacaoDados, Nothing)
            ElseIf value And Not prop.HasValue Then
                MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.Fk_AtualizacaoDados, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same NULL-as-0 rule as Fk_AtualizacaoDados: NULL reads as 0, and the setter cannot write
    ''' NULL.
    ''' </summary>
    <XmlAttribute("Fk_AcaoFormacao")> _
    Public Property Fk_AcaoFormacao() As Integer
        Get
            Dim prop As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal_AtualizacaoDadosFormacao.Columns.Fk_AcaoFormacao)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.Fk_AcaoFormacao, value)
        End Set
    End Property

    ''' <summary>
    ''' Same rules as Fk_AtualizacaoDadosHasValue: False clears the column to NULL, and True fills
    ''' in 0 only when it is NULL.
    ''' </summary>
    <XmlIgnore> _
    Public Property Fk_AcaoFormacaoHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal_AtualizacaoDadosFormacao.Columns.Fk_AcaoFormacao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Integer) = MyBase.GetColumnValue(Of Nullable(Of Integer))(Pessoal_AtualizacaoDadosFormacao.Columns.Fk_AcaoFormacao)
            If Not value Then
                MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.Fk_AcaoFormacao, Nothing)
            ElseIf value And Not prop.HasValue Then
                MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.Fk_AcaoFormacao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The byte array is passed to and from the base record as it is, and serialized as an XML
    ''' attribute like the other columns.
    ''' </summary>
    <XmlAttribute("Documento")> _
    Public Property Documento() As Byte()
        Get
            Return MyBase.GetColumnValue(Of Byte())(Pessoal_AtualizacaoDadosFormacao.Columns.Documento)
        End Get
        Set(ByVal value As Byte())
            MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.Documento, value)
        End Set
    End Property

    <XmlAttribute("NomeFicheiro")> _
    Public Property NomeFicheiro() As String
        Get
            Return MyBase.GetColumnValue(Of String)(Pessoal_AtualizacaoDadosFormacao.Columns.NomeFicheiro)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.NomeFicheiro, value)
        End Set
    End Property

    <XmlAttribute("DescricaoFicheiro")> _
    Public Property DescricaoFicheiro() As String
        Get
            Return MyBase.GetColumnValue(Of String)(Pessoal_AtualizacaoDadosFormacao.Columns.DescricaoFicheiro)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.DescricaoFicheiro, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL column reads as 1 January 1900, so a caller cannot tell NULL from a stored 1900-01-01
    ''' without CreatedOnHasValue. The setter always stores the given date and never NULL.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim result As DateTime
            Dim prop As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal_AtualizacaoDadosFormacao.Columns.CreatedOn)
            If Not prop.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = prop.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a NULL column stores 1 January 1900, the same placeholder the getter returns
    ''' for NULL. The visible CreatedOn value therefore stays the same, but the column stops being
    ''' NULL in the database. False clears it to NULL.
    ''' </summary>
    <XmlIgnore> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal_AtualizacaoDadosFormacao.Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal_AtualizacaoDadosFormacao.Columns.CreatedOn)
            If Not value Then
                MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.CreatedOn, Nothing)
            ElseIf value And Not prop.HasValue Then
                MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return MyBase.GetColumnValue(Of String)(Pessoal_AtualizacaoDadosFormacao.Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Same 1900-01-01 placeholder rule as CreatedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim result As DateTime
            Dim prop As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal_AtualizacaoDadosFormacao.Columns.ModifiedOn)
            If Not prop.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = prop.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Same rules as CreatedOnHasValue, applied to ModifiedOn.
    ''' </summary>
    <XmlIgnore> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal_AtualizacaoDadosFormacao.Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal_AtualizacaoDadosFormacao.Columns.ModifiedOn)
            If Not value Then
                MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.ModifiedOn, Nothing)
            ElseIf value And Not prop.HasValue Then
                MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return MyBase.GetColumnValue(Of String)(Pessoal_AtualizacaoDadosFormacao.Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Same 1900-01-01 placeholder rule as CreatedOn.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim result As DateTime
            Dim prop As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal_AtualizacaoDadosFormacao.Columns.DeletedOn)
            If Not prop.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = prop.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.DeletedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Same rules as CreatedOnHasValue, applied to DeletedOn.
    ''' </summary>
    <XmlIgnore> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal_AtualizacaoDadosFormacao.Columns.DeletedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of DateTime) = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Pessoal_AtualizacaoDadosFormacao.Columns.DeletedOn)
            If Not value Then
                MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.DeletedOn, Nothing)
            ElseIf value And Not prop.HasValue Then
                MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return MyBase.GetColumnValue(Of String)(Pessoal_AtualizacaoDadosFormacao.Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            MyBase.SetColumnValue(Pessoal_AtualizacaoDadosFormacao.Columns.DeletedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' A new instance starts out marked new, so Save inserts a row, and the database generates the
    ''' key. Every nullable column receives a concrete value, because the typed setters cannot write
    ''' NULL. Passing 0 for a foreign key stores 0, and passing New DateTime(1900, 1, 1) for
    ''' DeletedOn stores that date, not NULL.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_AtualizacaoDados As Integer, ByVal varFk_AcaoFormacao As Integer, ByVal varDocumento As Byte(), ByVal varNomeFicheiro As String, ByVal varDescricaoFicheiro As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As Pessoal_AtualizacaoDadosFormacao = New Pessoal_AtualizacaoDadosFormacao()
        item.Fk_AtualizacaoDados = varFk_AtualizacaoDados
        item.Fk_AcaoFormacao = varFk_AcaoFormacao
        item.Documento = varDocumento
        item.NomeFicheiro = varNomeFicheiro
        item.DescricaoFicheiro = varDescricaoFicheiro
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' Inside a web request, the request user's name is passed to Save. Outside one, the name
        ' comes from the current thread's principal.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' The row is not loaded first. A blank instance receives the key and every column value, so
    ''' every column is overwritten with what the caller passes, including Documento and the Created
    ''' fields. Callers must pass the full current values for any column they do not mean to change.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_PessoalAtualizacaoDadosFormcaoes As Integer, ByVal varFk_AtualizacaoDados As Integer, ByVal varFk_AcaoFormacao As Integer, ByVal varDocumento As Byte(), ByVal varNomeFicheiro As String, ByVal varDescricaoFicheiro As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As Pessoal_AtualizacaoDadosFormacao = New Pessoal_AtualizacaoDadosFormacao()
        item.Pk_PessoalAtualizacaoDadosFormcaoes = varPk_PessoalAtualizacaoDadosFormcaoes
        item.Fk_AtualizacaoDados = varFk_AtualizacaoDados
        item.Fk_AcaoFormacao = varFk_AcaoFormacao
        item.Documento = varDocumento
        item.NomeFicheiro = varNomeFicheiro
        item.DescricaoFicheiro = varDescricaoFicheiro
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' The constructor called MarkNew. Without resetting IsNew, Save would insert a second row
        ' instead of updating the row with this key.
        item.IsNew = False
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Each of these accessors returns a schema column by position, and that position must match
    ''' the order of the Columns.Add calls in GetTableSchema. Reordering the columns there without
    ''' updating these indices would return the wrong column.
    ''' </summary>
    Public Shared ReadOnly Property Pk_PessoalAtualizacaoDadosFormcaoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AtualizacaoDadosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AcaoFormacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property DocumentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property NomeFicheiroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoFicheiroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    ''' <summary>
    ''' The shared strings are the keys used by every property getter and setter. They must equal
    ''' the ColumnName values set in GetTableSchema. For example, the key string is
    ''' "PK_PessoalAtualizacaoDadosFormcaoes", even though the property is spelled Pk_.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        Public Shared Pk_PessoalAtualizacaoDadosFormcaoes As String = "PK_PessoalAtualizacaoDadosFormcaoes"
        Public Shared Fk_AtualizacaoDados As String = "FK_AtualizacaoDados"
        Public Shared Fk_AcaoFormacao As String = "FK_AcaoFormacao"
        Public Shared Documento As String = "Documento"
        Public Shared NomeFicheiro As String = "NomeFicheiro"
        Public Shared DescricaoFicheiro As String = "DescricaoFicheiro"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
    End Structure
End Class

''' <summary>
''' Strongly-typed collection for the Pessoal_AvaliacaoDesempAulasOB class.
''' </summary>
<Serializable> _
Public Class Pessoal_AvaliacaoDesempAulasOBCollection
    Inherits ActiveList(Of Pessoal_AvaliacaoDesempAulasOB, Pessoal_AvaliacaoDesempAulasOBCollection)

    ''' <summary>
    ''' Creates an empty list; items and where conditions are supplied through the inherited
    ''' ActiveList members.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Items are removed from this list in place, and the same list is returned, so the unfiltered
    ''' contents are lost. The loop walks from the last index down to 0, so removing the item at i
    ''' does not shift any item not yet visited. Only Comparison.Equals conditions can remove an
    ''' item; conditions with any other comparison leave every item in place.
    ''' </summary>
    Public Function Filter() As Pessoal_AvaliacaoDesempAulasOBCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Pessoal_AvaliacaoDesempAulasOB = Me(i)
            For Each cond As Where In Me.wheres
                Dim removeItem As Boolean = False
                ' The property is found by the condition's column name, ignoring case, among
                ' public instance properties. A column name that differs from the property name
                ' only in letter case still resolves.
                Dim prop As PropertyInfo = item.GetType().GetProperty(cond.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(item, Nothing)
                    Select Case cond.Comparison
                        Case Comparison.Equals
                            ' Object.Equals also compares the runtime type. A property holding
                            ' Integer 5 against a parameter of Long 5 counts as unequal, so the
                            ' item is removed. Nothing on both sides counts as equal.
                            If Not Object.Equals(val, cond.ParameterValue) Then removeItem = True
                    End Select
                End If
                If removeItem Then
                    Me.Remove(item)
                    ' After the first failing condition, the item is already gone. Leaving the
                    ' inner loop stops later conditions from trying to remove it again, and the
                    ' outer loop moves on to index i - 1.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class

End Namespace
