' Maps one row of the dbo table FolhasVencimentosDescricao onto a SubSonic ActiveRecord, with
' typed properties for its fifteen columns. The table schema is built in GetTableSchema, which
' runs only while IsSchemaInitialized is false. It is kept in BaseSchema and also registered with
' the "SubSonicProviderInovarPessoal" provider. Constructors, Schema, CreateQuery and the
' positional column accessors all depend on that schema existing first. Properties read and write
' values through the column-name strings in the Columns structure. Each nullable non-string column
' has a HasValue partner, because its main property turns null into a fallback value. The shared
' Insert and Update methods fill a fresh instance from their arguments and save it under the name
' of the current web user or the thread principal.
#Region "   Imports "

Imports LorroTix.DALPESSOAL
Imports System
Imports System.Xml.Serialization
Imports SubSonic

#End Region

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Stores Information about FolhasVencimentosDescricao
''' </summary>
<Serializable()> _
Public Class FolhasVencimentosDescricao
    Inherits ActiveRecord(Of FolhasVencimentosDescricao)
#Region "   Constructors    "

    ''' <summary>
    ''' Builds an empty record. SetSQLProps runs first so the schema is in place before SetDefaults
    ''' touches any column. MarkNew then flags the record so that Save performs an insert.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        Me.InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With useDatabaseDefaults True, ForceDefaults is applied instead of SetDefaults. With False,
    ''' no defaults step runs at all before MarkNew, so every column starts out unset.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()

        If useDatabaseDefaults Then
            ForceDefaults()
        End If

        MarkNew()
    End Sub

    ''' <summary>
    ''' Thin wrapper so that three of the constructors share one defaults call.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row whose primary key equals keyID. The schema must exist before LoadByKey
    ''' can build its query, which is why SetSQLProps is called first.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        Me.InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row matching one column, for example New
    ''' FolhasVencimentosDescricao(Columns.NumeroFolha, 3). columnName should be one of the Columns
    ''' strings so it matches a ColumnName declared in GetTableSchema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        Me.InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region "   Schema and Query Accessor  "

    ''' <summary>
    ''' Declared Shared so that the Schema property can build the schema without having an instance.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Lazily builds the schema when BaseSchema is still Nothing. This lets shared callers such as
    ''' CreateQuery and the typed column properties work before any record has been constructed.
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
    ''' Declares every column in a fixed order: primary key, two keys, description, three patronal
    ''' flags, sheet number and value, payment date, audit fields, then the manual flag. The order
    ''' is load-bearing, because the typed column properties below fetch columns by index 0 to 14.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("FolhasVencimentosDescricao", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns

            Dim colvarPkFolhasVencimentosDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' Identity key: AutoIncrement is True and nulls are not allowed. This is why Insert
            ' never assigns it and Update requires it.
            colvarPkFolhasVencimentosDescricao.ColumnName = "PK_FolhasVencimentosDescricao"
            colvarPkFolhasVencimentosDescricao.DataType = DbType.Int32
            colvarPkFolhasVencimentosDescricao.MaxLength = 0
            colvarPkFolhasVencimentosDescricao.AutoIncrement = True
            colvarPkFolhasVencimentosDescricao.IsNullable = False
            colvarPkFolhasVencimentosDescricao.IsPrimaryKey = True
            colvarPkFolhasVencimentosDescricao.IsForeignKey = False
            colvarPkFolhasVencimentosDescricao.IsReadOnly = False
            tblSchema.Columns.Add(colvarPkFolhasVencimentosDescricao)

            ' Nullable Int32. It is flagged neither as a primary key nor as a foreign key, so no
            ' relation metadata comes from this schema.
            Dim colvarFkFolhaVencimentos As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkFolhaVencimentos.ColumnName = "FK_FolhaVencimentos"
            colvarFkFolhaVencimentos.DataType = DbType.Int32
            colvarFkFolhaVencimentos.MaxLength = 0
            colvarFkFolhaVencimentos.AutoIncrement = False
            colvarFkFolhaVencimentos.IsNullable = True
            colvarFkFolhaVencimentos.IsPrimaryKey = False
            colvarFkFolhaVencimentos.IsForeignKey = False
            colvarFkFolhaVencimentos.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkFolhaVencimentos)

            ' Same shape as FK_FolhaVencimentos: a nullable Int32 with IsForeignKey False.
            Dim colvarFkVinculo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkVinculo.ColumnName = "FK_Vinculo"
            colvarFkVinculo.DataType = DbType.Int32
            colvarFkVinculo.MaxLength = 0
            colvarFkVinculo.AutoIncrement = False
            colvarFkVinculo.IsNullable = True
            colvarFkVinculo.IsPrimaryKey = False
            colvarFkVinculo.IsForeignKey = False
            colvarFkVinculo.IsReadOnly = False
            tblSchema.Columns.Add(colvarFkVinculo)

            ' AnsiString with MaxLength 255, a non-Unicode text column of at most 255 characters.
            Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDescricao.ColumnName = "Descricao"
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = 255
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False
            tblSchema.Columns.Add(colvarDescricao)

            ' First of three nullable Boolean flags; CGA and SS follow with identical settings.
            Dim colvarEntidadePatronalADSE As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarEntidadePatronalADSE.ColumnName = "EntidadePatronalADSE"
            colvarEntidadePatronalADSE.DataType = DbType.Boolean
            colvarEntidadePatronalADSE.MaxLength = 0
            colvarEntidadePatronalADSE.AutoIncrement = False
            colvarEntidadePatronalADSE.IsNullable = True
            colvarEntidadePatronalADSE.IsPrimaryKey = False
            colvarEntidadePatronalADSE.IsForeignKey = False
            colvarEntidadePatronalADSE.IsReadOnly = False
            tblSchema.Columns.Add(colvarEntidadePatronalADSE)

            Dim colvarEntidadePatronalCGA As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarEntidadePatronalCGA.ColumnName = "EntidadePatronalCGA"
            colvarEntidadePatronalCGA.DataType = DbType.Boolean
            colvarEntidadePatronalCGA.MaxLength = 0
            colvarEntidadePatronalCGA.AutoIncrement = False
            colvarEntidadePatronalCGA.IsNullable = True
            colvarEntidadePatronalCGA.IsPrimaryKey = False
            colvarEntidadePatronalCGA.IsForeignKey = False
            colvarEntidadePatronalCGA.IsReadOnly = False
            tblSchema.Columns.Add(colvarEntidadePatronalCGA)

            Dim colvarEntidadePatronalSS As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarEntidadePatronalSS.ColumnName = "EntidadePatronalSS"
            colvarEntidadePatronalSS.DataType = DbType.Boolean
            colvarEntidadePatronalSS.MaxLength = 0
            colvarEntidadePatronalSS.AutoIncrement = False
            colvarEntidadePatronalSS.IsNullable = True
            colvarEntidadePatronalSS.IsPrimaryKey = False
            colvarEntidadePatronalSS.IsForeignKey = False
            colvarEntidadePatronalSS.IsReadOnly = False
            tblSchema.Columns.Add(colvarEntidadePatronalSS)

            ' Nullable Int32, read back as 0 when null.
            Dim colvarNumeroFolha As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarNumeroFolha.ColumnName = "NumeroFolha"
            colvarNumeroFolha.DataType = DbType.Int32
            colvarNumeroFolha.MaxLength = 0
            colvarNumeroFolha.AutoIncrement = False
            colvarNumeroFolha.IsNullable = True
            colvarNumeroFolha.IsPrimaryKey = False
            colvarNumeroFolha.IsForeignKey = False
            colvarNumeroFolha.IsReadOnly = False
            tblSchema.Columns.Add(colvarNumeroFolha)

            ' Stored as DbType.Double, which matches the Double type of the ValorFolha property.
            Dim colvarValorFolha As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarValorFolha.ColumnName = "ValorFolha"
            colvarValorFolha.DataType = DbType.Double
            colvarValorFolha.MaxLength = 0
            colvarValorFolha.AutoIncrement = False
            colvarValorFolha.IsNullable = True
            colvarValorFolha.IsPrimaryKey = False
            colvarValorFolha.IsForeignKey = False
            colvarValorFolha.IsReadOnly = False
            tblSchema.Columns.Add(colvarValorFolha)

            ' First of three nullable DateTime columns: DataPagamento, CreatedOn and ModifiedOn.
            Dim colvarDataPagamento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDataPagamento.ColumnName = "DataPagamento"
            colvarDataPagamento.DataType = DbType.DateTime
            colvarDataPagamento.MaxLength = 0
            colvarDataPagamento.AutoIncrement = False
            colvarDataPagamento.IsNullable = True
            colvarDataPagamento.IsPrimaryKey = False
            colvarDataPagamento.IsForeignKey = False
            colvarDataPagamento.IsReadOnly = False
            tblSchema.Columns.Add(colvarDataPagamento)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedOn)

            ' Audit name column, AnsiString of at most 255 characters, as is ModifiedBy.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedBy)

            ' Last column added, so it sits at index 14 for RegistoCriadoManualColumn.
            Dim colvarRegistoCriadoManual As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarRegistoCriadoManual.ColumnName = "RegistoCriadoManual"
            colvarRegistoCriadoManual.DataType = DbType.Boolean
            colvarRegistoCriadoManual.MaxLength = 0
            colvarRegistoCriadoManual.AutoIncrement = False
            colvarRegistoCriadoManual.IsNullable = True
            colvarRegistoCriadoManual.IsPrimaryKey = False
            colvarRegistoCriadoManual.IsForeignKey = False
            colvarRegistoCriadoManual.IsReadOnly = False
            tblSchema.Columns.Add(colvarRegistoCriadoManual)

            ' BaseSchema is assigned before registration, so later calls to Schema return this
            ' table instead of rebuilding it.
            BaseSchema = tblSchema
            ' add this schema to the provider
            '  so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("FolhasVencimentosDescricao", tblSchema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a SubSonic Query over this table. Because it goes through Schema, it also triggers
    ''' schema creation on first use.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "   Properties  "

    ''' <summary>
    ''' The key column is not nullable, so it is read directly as Integer and has no HasValue
    ''' partner.
    ''' </summary>
    <XmlAttribute("Pk_FolhasVencimentosDescricao")> _
    Public Property Pk_FolhasVencimentosDescricao As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_FolhasVencimentosDescricao)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_FolhasVencimentosDescricao, value)
        End Set
    End Property

    <XmlAttribute("Fk_FolhaVencimentos")> _
    Public Property Fk_FolhaVencimentos As Integer
        Get
            ' Reads the column as Nullable(Of Integer) and returns 0 when it is null. A stored 0
            ' and a null therefore both read as 0; use Fk_FolhaVencimentosHasValue to tell them
            ' apart.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaVencimentos) Is Nothing, 0, GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaVencimentos))
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_FolhaVencimentos, value)
        End Set
    End Property
    ''' <summary>
    ''' The getter is True when the column is non-null. Setting False writes Nothing. Setting True
    ''' writes 0 only if the column is currently null, so an existing 42 stays 42 while a null
    ''' becomes 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_FolhaVencimentosHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaVencimentos) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            Dim BoolvarFk_FolhaVencimentos As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaVencimentos)
            If value = False Then
                SetColumnValue(Columns.Fk_FolhaVencimentos, Nothing)
            Else
                If value = True And BoolvarFk_FolhaVencimentos Is Nothing Then
                    SetColumnValue(Columns.Fk_FolhaVencimentos, 0)
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same null-to-0 mapping as Fk_FolhaVencimentos, backed by the FK_Vinculo column.
    ''' </summary>
    <XmlAttribute("Fk_Vinculo")> _
    Public Property Fk_Vinculo As Integer
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vinculo) Is Nothing, 0, GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vinculo))
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Vinculo, value)
        End Set
    End Property
    ''' <summary>
    ''' Null control for FK_Vinculo: False clears it, and True fills it with 0 only when it is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_VinculoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vinculo) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            Dim BoolvarFk_Vinculo As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vinculo)
            If value = False Then
                SetColumnValue(Columns.Fk_Vinculo, Nothing)
            Else
                If value = True And BoolvarFk_Vinculo Is Nothing Then
                    SetColumnValue(Columns.Fk_Vinculo, 0)
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Returned as-is, so a null column comes back as Nothing; string columns get no HasValue
    ''' partner.
    ''' </summary>
    <XmlAttribute("Descricao")> _
    Public Property Descricao As String
        Get
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property

    ''' <summary>
    ''' A null column reads as False, the same as a stored False. EntidadePatronalADSEHasValue
    ''' separates the two cases.
    ''' </summary>
    <XmlAttribute("EntidadePatronalADSE")> _
    Public Property EntidadePatronalADSE As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.EntidadePatronalADSE) Is Nothing, False, GetColumnValue(Of Nullable(Of Boolean))(Columns.EntidadePatronalADSE))
        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.EntidadePatronalADSE, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a null column stores False; an existing True or False is left untouched.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EntidadePatronalADSEHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.EntidadePatronalADSE) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            Dim BoolvarEntidadePatronalADSE As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EntidadePatronalADSE)
            If value = False Then
                SetColumnValue(Columns.EntidadePatronalADSE, Nothing)
            Else
                If value = True And BoolvarEntidadePatronalADSE Is Nothing Then
                    SetColumnValue(Columns.EntidadePatronalADSE, False)
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Null maps to False, as with the ADSE flag.
    ''' </summary>
    <XmlAttribute("EntidadePatronalCGA")> _
    Public Property EntidadePatronalCGA As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.EntidadePatronalCGA) Is Nothing, False, GetColumnValue(Of Nullable(Of Boolean))(Columns.EntidadePatronalCGA))
        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.EntidadePatronalCGA, value)
        End Set
    End Property
    ''' <summary>
    ''' False clears the column, and True fills a null column with False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EntidadePatronalCGAHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.EntidadePatronalCGA) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            Dim BoolvarEntidadePatronalCGA As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EntidadePatronalCGA)
            If value = False Then
                SetColumnValue(Columns.EntidadePatronalCGA, Nothing)
            Else
                If value = True And BoolvarEntidadePatronalCGA Is Nothing Then
                    SetColumnValue(Columns.EntidadePatronalCGA, False)
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Null maps to False, matching the other two patronal flags.
    ''' </summary>
    <XmlAttribute("EntidadePatronalSS")> _
    Public Property EntidadePatronalSS As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.EntidadePatronalSS) Is Nothing, False, GetColumnValue(Of Nullable(Of Boolean))(Columns.EntidadePatronalSS))
        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.EntidadePatronalSS, value)
        End Set
    End Property
    ''' <summary>
    ''' Same null control pattern, using False as the fill value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EntidadePatronalSSHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.EntidadePatronalSS) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            Dim BoolvarEntidadePatronalSS As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EntidadePatronalSS)
            If value = False Then
                SetColumnValue(Columns.EntidadePatronalSS, Nothing)
            Else
                If value = True And BoolvarEntidadePatronalSS Is Nothing Then
                    SetColumnValue(Columns.EntidadePatronalSS, False)
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Null reads as 0, so sheet number 0 and a missing number look alike without
    ''' NumeroFolhaHasValue.
    ''' </summary>
    <XmlAttribute("NumeroFolha")> _
    Public Property NumeroFolha As Integer
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroFolha) Is Nothing, 0, GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroFolha))
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.NumeroFolha, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a null NumeroFolha stores 0; setting False clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumeroFolhaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroFolha) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            Dim BoolvarNumeroFolha As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroFolha)
            If value = False Then
                SetColumnValue(Columns.NumeroFolha, Nothing)
            Else
                If value = True And BoolvarNumeroFolha Is Nothing Then
                    SetColumnValue(Columns.NumeroFolha, 0)
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Null reads as 0.0, which is indistinguishable from a stored zero value.
    ''' </summary>
    <XmlAttribute("ValorFolha")> _
    Public Property ValorFolha As Double
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.ValorFolha) Is Nothing, 0.0, GetColumnValue(Of Nullable(Of Double))(Columns.ValorFolha))
        End Get
        Set(value As Double)
            SetColumnValue(Columns.ValorFolha, value)
        End Set
    End Property
    ''' <summary>
    ''' True fills a null column with 0; an existing amount such as 125.5 is kept.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorFolhaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.ValorFolha) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            Dim BoolvarValorFolha As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFolha)
            If value = False Then
                SetColumnValue(Columns.ValorFolha, Nothing)
            Else
                If value = True And BoolvarValorFolha Is Nothing Then
                    SetColumnValue(Columns.ValorFolha, 0)
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Null reads as New Date(1900, 1, 1). A row that actually stores that date is only told apart
    ''' from null through DataPagamentoHasValue.
    ''' </summary>
    <XmlAttribute("DataPagamento")> _
    Public Property DataPagamento As Date
        Get
            Return If(GetColumnValue(Of Nullable(Of Date))(Columns.DataPagamento) Is Nothing, New Date(1900, 1, 1), GetColumnValue(Of Nullable(Of Date))(Columns.DataPagamento))
        End Get
        Set(value As Date)
            SetColumnValue(Columns.DataPagamento, value)
        End Set
    End Property
    ''' <summary>
    ''' True writes New Date(1900, 1, 1) into a null column, the same value the getter returns for
    ''' null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataPagamentoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Date))(Columns.DataPagamento) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            Dim BoolvarDataPagamento As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DataPagamento)
            If value = False Then
                SetColumnValue(Columns.DataPagamento, Nothing)
            Else
                If value = True And BoolvarDataPagamento Is Nothing Then
                    SetColumnValue(Columns.DataPagamento, New Date(1900, 1, 1))
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same date fallback as DataPagamento.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As Date
        Get
            Return If(GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn) Is Nothing, New Date(1900, 1, 1), GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn))
        End Get
        Set(value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Null control for CreatedOn, filling with New Date(1900, 1, 1).
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            Dim BoolvarCreatedOn As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If value = False Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value = True And BoolvarCreatedOn Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Plain string; null comes back as Nothing.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Same date fallback as the other DateTime columns.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As Date
        Get
            Return If(GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn) Is Nothing, New Date(1900, 1, 1), GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn))
        End Get
        Set(value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Null control for ModifiedOn, filling with New Date(1900, 1, 1).
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            Dim BoolvarModifiedOn As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If value = False Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value = True And BoolvarModifiedOn Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Plain string; null comes back as Nothing.
    ''' </summary>
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False.
    ''' </summary>
    <XmlAttribute("RegistoCriadoManual")> _
    Public Property RegistoCriadoManual As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoCriadoManual) Is Nothing, False, GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoCriadoManual))
        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.RegistoCriadoManual, value)
        End Set
    End Property
    ''' <summary>
    ''' False clears the flag, and True fills a null flag with False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RegistoCriadoManualHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoCriadoManual) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            Dim BoolvarRegistoCriadoManual As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoCriadoManual)
            If value = False Then
                SetColumnValue(Columns.RegistoCriadoManual, Nothing)
            Else
                If value = True And BoolvarRegistoCriadoManual Is Nothing Then
                    SetColumnValue(Columns.RegistoCriadoManual, False)
                End If
            End If
        End Set
    End Property

#End Region

#Region "   Queries "

#End Region

#Region "   Inserts and Updates "

    ''' <summary>
    ''' The parameterless constructor applies defaults and MarkNew, so Save inserts a row and the
    ''' database assigns the identity key. All arguments are non-nullable types, so every column
    ''' gets a concrete value and this path cannot store null. To keep a column null, use an
    ''' instance and its HasValue setters instead.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_FolhaVencimentos As Integer, ByVal varFk_Vinculo As Integer, ByVal varDescricao As String, ByVal varEntidadePatronalADSE As Boolean, ByVal varEntidadePatronalCGA As Boolean, ByVal varEntidadePatronalSS As Boolean, ByVal varNumeroFolha As Integer, ByVal varValorFolha As Double, ByVal varDataPagamento As Date, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varRegistoCriadoManual As Boolean)
        Dim item As New FolhasVencimentosDescricao()

        item.Fk_FolhaVencimentos = varFk_FolhaVencimentos
        item.Fk_Vinculo = varFk_Vinculo
        item.Descricao = varDescricao
        item.EntidadePatronalADSE = varEntidadePatronalADSE
        item.EntidadePatronalCGA = varEntidadePatronalCGA
        item.EntidadePatronalSS = varEntidadePatronalSS
        item.NumeroFolha = varNumeroFolha
        item.ValorFolha = varValorFolha
        item.DataPagamento = varDataPagamento
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.RegistoCriadoManual = varRegistoCriadoManual

        ' Inside a web request the ASP.NET user name is passed to Save; otherwise the current
        ' thread principal's name is used. Either value is handed to Save as the acting user.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a row without reading it first. A fresh instance is filled entirely from the
    ''' arguments, so every column, including CreatedOn and CreatedBy, is overwritten with what the
    ''' caller passes.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FolhasVencimentosDescricao As Integer, ByVal varFk_FolhaVencimentos As Integer, ByVal varFk_Vinculo As Integer, ByVal varDescricao As String, ByVal varEntidadePatronalADSE As Boolean, ByVal varEntidadePatronalCGA As Boolean, ByVal varEntidadePatronalSS As Boolean, ByVal varNumeroFolha As Integer, ByVal varValorFolha As Double, ByVal varDataPagamento As Date, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varRegistoCriadoManual As Boolean)
        Dim item As New FolhasVencimentosDescricao()

        ' The key chooses which row is updated; the other fields are copied below it.
        item.Pk_FolhasVencimentosDescricao = varPk_FolhasVencimentosDescricao
        item.Fk_FolhaVencimentos = varFk_FolhaVencimentos
        item.Fk_Vinculo = varFk_Vinculo
        item.Descricao = varDescricao
        item.EntidadePatronalADSE = varEntidadePatronalADSE
        item.EntidadePatronalCGA = varEntidadePatronalCGA
        item.EntidadePatronalSS = varEntidadePatronalSS
        item.NumeroFolha = varNumeroFolha
        item.ValorFolha = varValorFolha
        item.DataPagamento = varDataPagamento
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.RegistoCriadoManual = varRegistoCriadoManual

        ' The constructor marked the record new, so without this line Save would insert a second
        ' row instead of updating the one identified by varPk_FolhasVencimentosDescricao.
        item.IsNew = False

        ' Same choice of acting user name as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "   Typed Columns   "

    ''' <summary>
    ''' Each typed column property fetches by position. Index 0 is valid only because the primary
    ''' key is the first column added in GetTableSchema. Reordering the Columns.Add calls there
    ''' shifts every index here.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FolhasVencimentosDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1, the second column added.
    ''' </summary>
    Public Shared ReadOnly Property Fk_FolhaVencimentosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_VinculoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    ''' <summary>
    ''' Index 3 is Descricao because it is the fourth column added, after the key and the two
    ''' integer references.
    ''' </summary>
    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property EntidadePatronalADSEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property EntidadePatronalCGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property EntidadePatronalSSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    ''' <summary>
    ''' Index 7, the first column after the three patronal flags at 4 to 6.
    ''' </summary>
    Public Shared ReadOnly Property NumeroFolhaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ValorFolhaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property DataPagamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    ''' <summary>
    ''' Index 10 starts the audit block; CreatedBy, ModifiedOn and ModifiedBy follow at 11 to 13.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    ''' <summary>
    ''' Index 14, the final column, so the schema must hold all fifteen columns for this property to
    ''' resolve.
    ''' </summary>
    Public Shared ReadOnly Property RegistoCriadoManualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

#End Region

#Region "   Columns Struct  "

    ''' <summary>
    ''' Holds the database column names used by every GetColumnValue and SetColumnValue call in this
    ''' class. The member names use Pk_ and Fk_, but the string values keep the uppercase PK_ and
    ''' FK_ spelling declared as ColumnName in GetTableSchema.
    ''' </summary>
    Public Structure Columns

        Public x As Integer

        ''' <summary>
        ''' Each string here must match the ColumnName set for the corresponding column in
        ''' GetTableSchema, or property reads and writes will not find the column.
        ''' </summary>
        Public Shared Pk_FolhasVencimentosDescricao As String = "PK_FolhasVencimentosDescricao"
        Public Shared Fk_FolhaVencimentos As String = "FK_FolhaVencimentos"
        Public Shared Fk_Vinculo As String = "FK_Vinculo"
        Public Shared Descricao As String = "Descricao"
        Public Shared EntidadePatronalADSE As String = "EntidadePatronalADSE"
        Public Shared EntidadePatronalCGA As String = "EntidadePatronalCGA"
        Public Shared EntidadePatronalSS As String = "EntidadePatronalSS"
        Public Shared NumeroFolha As String = "NumeroFolha"
        Public Shared ValorFolha As String = "ValorFolha"
        Public Shared DataPagamento As String = "DataPagamento"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        ''' <summary>
        ''' Last name, paired with RegistoCriadoManualColumn at index 14.
        ''' </summary>
        Public Shared RegistoCriadoManual As String = "RegistoCriadoManual"
    End Structure

#End Region

End Class
End Namespace
