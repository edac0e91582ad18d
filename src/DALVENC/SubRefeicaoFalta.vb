' Maps each row of the SubRefeicaoFaltas table to an object whose typed properties read and write
' the row's columns through the SubSonic ActiveRecord base. The table is reached through the
' SubSonicProviderVencimentosP data provider. Every constructor first ensures the shared table
' schema exists; it is built once, kept in BaseSchema and registered with the provider so queries
' can resolve it, and then defaults or a load by key or by column fill the instance. Nullable
' columns are exposed as plain values with a paired HasValue flag, so null reads back as 0, False
' or 1900-01-01 unless the flag is checked. The shared Insert and Update methods copy every
' argument into a new instance and save it under the current web or thread user name, while the
' typed column accessors return schema columns by their position in the order the schema adds
' them.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' ActiveRecord class which wraps the SubRefeicaoFaltas table.
''' </summary>
<Serializable()> _
Public Class SubRefeicaoFalta
    Inherits ActiveRecord(Of SubRefeicaoFalta)


#Region "Constructors"
    ''' <summary>
    ''' Constructor for a fresh row. As in every constructor here, the schema is ensured before any
    ''' column value is touched, then defaults are applied and the instance is marked new so a later
    ''' Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()

    End Sub

    ''' <summary>
    ''' Creates a new record without the SetDefaults step. When useDatabaseDefaults is True,
    ''' ForceDefaults is applied instead; when False, neither default step runs. Either way the
    ''' record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Thin wrapper around the base SetDefaults, shared by the three constructors that apply
    ''' default column values.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key, the ID column, equals keyID. Defaults are set before the
    ''' load runs, and unlike the two constructors for new rows, this one does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column. Pass a name from the Columns structure, for example
    ''' Columns.IDFalta, so that it matches a ColumnName declared in GetTableSchema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Schema setup entry point shared by the constructors and the Schema property. Repeated calls
    ''' cost little, because GetTableSchema does nothing once IsSchemaInitialized is True.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema lazily on first access, so shared callers such as CreateQuery and the
    ''' typed column accessors work even before any instance has been constructed.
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
    ''' Runs its body only while IsSchemaInitialized is False. Fifteen columns are added in a fixed
    ''' order, and the typed column accessors at the end of the class index this list by position,
    ''' so adding, removing or reordering a column here means shifting those indexes too.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("SubRefeicaoFaltas", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFuncionario.ColumnName = "Funcionario"
            colvarFuncionario.DataType = DbType.Int32
            ' MaxLength 0 is used for every fixed-size type here; only the three AnsiString
            ' columns carry a length, 100.
            colvarFuncionario.MaxLength = 0
            colvarFuncionario.AutoIncrement = False
            colvarFuncionario.IsNullable = True
            colvarFuncionario.IsPrimaryKey = False
            colvarFuncionario.IsForeignKey = False
            colvarFuncionario.IsReadOnly = False
            schema.Columns.Add(colvarFuncionario)

            Dim colvarIDVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarIDVencimento.ColumnName = "IDVencimento"
            colvarIDVencimento.DataType = DbType.Int32
            colvarIDVencimento.MaxLength = 0
            colvarIDVencimento.AutoIncrement = False
            colvarIDVencimento.IsNullable = True
            colvarIDVencimento.IsPrimaryKey = False
            colvarIDVencimento.IsForeignKey = False
            colvarIDVencimento.IsReadOnly = False
            schema.Columns.Add(colvarIDVencimento)

            Dim colvarIDFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarIDFalta.ColumnName = "IDFalta"
            colvarIDFalta.DataType = DbType.Int32
            colvarIDFalta.MaxLength = 0
            colvarIDFalta.AutoIncrement = False
            colvarIDFalta.IsNullable = True
            colvarIDFalta.IsPrimaryKey = False
            colvarIDFalta.IsForeignKey = False
            colvarIDFalta.IsReadOnly = False
            schema.Columns.Add(colvarIDFalta)

            Dim colvarDataFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDataFalta.ColumnName = "DataFalta"
            ' DataFalta is the only date column outside the last six, and its property substitutes
            ' 1900-01-01 for null.
            colvarDataFalta.DataType = DbType.DateTime
            colvarDataFalta.MaxLength = 0
            colvarDataFalta.AutoIncrement = False
            colvarDataFalta.IsNullable = True
            colvarDataFalta.IsPrimaryKey = False
            colvarDataFalta.IsForeignKey = False
            colvarDataFalta.IsReadOnly = False
            schema.Columns.Add(colvarDataFalta)

            Dim colvarAnoVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoVencimento.ColumnName = "AnoVencimento"
            colvarAnoVencimento.DataType = DbType.Int32
            colvarAnoVencimento.MaxLength = 0
            colvarAnoVencimento.AutoIncrement = False
            colvarAnoVencimento.IsNullable = True
            colvarAnoVencimento.IsPrimaryKey = False
            colvarAnoVencimento.IsForeignKey = False
            colvarAnoVencimento.IsReadOnly = False
            schema.Columns.Add(colvarAnoVencimento)

            Dim colvarMesVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMesVencimento.ColumnName = "MesVencimento"
            colvarMesVencimento.DataType = DbType.Int32
            colvarMesVencimento.MaxLength = 0
            colvarMesVencimento.AutoIncrement = False
            colvarMesVencimento.IsNullable = True
            colvarMesVencimento.IsPrimaryKey = False
            colvarMesVencimento.IsForeignKey = False
            colvarMesVencimento.IsReadOnly = False
            schema.Columns.Add(colvarMesVencimento)

            Dim colvarContada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarContada.ColumnName = "Contada"
            ' Contada is declared as a nullable Boolean, and its property reads null as False.
            colvarContada.DataType = DbType.Boolean
            colvarContada.MaxLength = 0
            colvarContada.AutoIncrement = False
            colvarContada.IsNullable = True
            colvarContada.IsPrimaryKey = False
            colvarContada.IsForeignKey = False
            colvarContada.IsReadOnly = False
            schema.Columns.Add(colvarContada)

            Dim colvarAnoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoCivil.ColumnName = "AnoCivil"
            colvarAnoCivil.DataType = DbType.Int32
            colvarAnoCivil.MaxLength = 0
            colvarAnoCivil.AutoIncrement = False
            colvarAnoCivil.IsNullable = True
            colvarAnoCivil.IsPrimaryKey = False
            colvarAnoCivil.IsForeignKey = False
            colvarAnoCivil.IsReadOnly = False
            schema.Columns.Add(colvarAnoCivil)

            ' ID is the only primary key and the only non-nullable, auto-incremented column. That
            ' is why its property reads a plain Integer with no HasValue companion, and why Insert
            ' leaves it unset.
            Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False
            schema.Columns.Add(colvarId)

            ' The remaining six columns pair a DateTime with an AnsiString column for creation,
            ' modification and deletion, added in that order.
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
            ' AnsiString marks a non-Unicode text column, declared here with a 100-character
            ' limit, as are ModifiedBy and DeletedBy.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 100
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
            colvarModifiedBy.MaxLength = 100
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
            colvarDeletedBy.MaxLength = 100
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schema.Columns.Add(colvarDeletedBy)

            ' The finished schema is published to the shared BaseSchema only after every column
            ' has been added. The Schema property therefore returns a complete column list once it
            ' stops being Nothing.
            BaseSchema = schema
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("SubRefeicaoFaltas", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a SubSonic Query over this table. Reading Schema guarantees the schema is built and
    ''' registered before the query uses it.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"
    ''' <summary>
    ''' The getter turns a null column into 0, so a stored 0 and a missing value look the same here.
    ''' For example, a row with Funcionario NULL reads 0 with FuncionarioHasValue False, while a row
    ''' holding 0 reads 0 with True. Assigning any Integer, even 0, makes the column non-null.
    ''' </summary>
    <XmlAttribute("Funcionario")> _
    Public Property Funcionario() As Integer
        Get
            Dim FuncionarioOut As Integer
            Dim FuncionarioValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Funcionario)
            If Not FuncionarioValue.HasValue Then
                FuncionarioOut = 0
            Else
                FuncionarioOut = FuncionarioValue.Value
            End If
            Return FuncionarioOut
        End Get
        Set(ByVal value As Integer)
            Me.SetColumnValue(Columns.Funcionario, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML, so serialisation writes only Funcionario, which shows 0 for a null
    ''' column. Setting False stores Nothing. Setting True keeps an existing value and fills a
    ''' missing one with 0, so the getter then returns 0 and the flag reads True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property FuncionarioHasValue() As Boolean
        Get
            Return If(Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Funcionario).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Funcionario)
            If Not value Then
                Me.SetColumnValue(Columns.Funcionario, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                Me.SetColumnValue(Columns.Funcionario, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-0 conversion as Funcionario. Check IDVencimentoHasValue before treating 0 as a
    ''' real identifier, since a null column also reads as 0.
    ''' </summary>
    <XmlAttribute("IDVencimento")> _
    Public Property IDVencimento() As Integer
        Get
            Dim IDVencimentoOut As Integer
            Dim IDVencimentoValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
            If Not IDVencimentoValue.HasValue Then
                IDVencimentoOut = 0
            Else
                IDVencimentoOut = IDVencimentoValue.Value
            End If
            Return IDVencimentoOut
        End Get
        Set(ByVal value As Integer)
            Me.SetColumnValue(Columns.IDVencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Same rules as FuncionarioHasValue: False stores null, and True fills only a missing value
    ''' with 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDVencimentoHasValue() As Boolean
        Get
            Return If(Me.GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
            If Not value Then
                Me.SetColumnValue(Columns.IDVencimento, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                Me.SetColumnValue(Columns.IDVencimento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0. No range check is made on write, so any Integer is stored as given.
    ''' </summary>
    <XmlAttribute("IDFalta")> _
    Public Property IDFalta() As Integer
        Get
            Dim IDFaltaOut As Integer
            Dim IDFaltaValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.IDFalta)
            If Not IDFaltaValue.HasValue Then
                IDFaltaOut = 0
            Else
                IDFaltaOut = IDFaltaValue.Value
            End If
            Return IDFaltaOut
        End Get
        Set(ByVal value As Integer)
            Me.SetColumnValue(Columns.IDFalta, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears IDFalta to null; True leaves a present value alone and turns null into 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDFaltaHasValue() As Boolean
        Get
            Return If(Me.GetColumnValue(Of Nullable(Of Integer))(Columns.IDFalta).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.IDFalta)
            If Not value Then
                Me.SetColumnValue(Columns.IDFalta, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                Me.SetColumnValue(Columns.IDFalta, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 1900-01-01, not DateTime.MinValue. A stored 1900-01-01 reads the same, so use
    ''' DataFaltaHasValue rather than comparing with that date to detect a missing value.
    ''' </summary>
    <XmlAttribute("DataFalta")> _
    Public Property DataFalta() As DateTime
        Get
            Dim DataFaltaOut As DateTime
            Dim DataFaltaValue As Nullable(Of DateTime) = Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFalta)
            If Not DataFaltaValue.HasValue Then
                DataFaltaOut = New DateTime(1900, 1, 1)
            Else
                DataFaltaOut = DataFaltaValue.Value
            End If
            Return DataFaltaOut
        End Get
        Set(ByVal value As DateTime)
            Me.SetColumnValue(Columns.DataFalta, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataFaltaHasValue() As Boolean
        Get
            Return If(Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFalta).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of DateTime) = Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFalta)
            If Not value Then
                Me.SetColumnValue(Columns.DataFalta, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                ' Filling a missing date stores 1900-01-01, the same value the getter already
                ' reports for null. The getter's result does not change, but the column stops
                ' being null and will be saved with that date.
                Me.SetColumnValue(Columns.DataFalta, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0. Any Integer is accepted on write, with no check that it is a plausible
    ''' year.
    ''' </summary>
    <XmlAttribute("AnoVencimento")> _
    Public Property AnoVencimento() As Integer
        Get
            Dim AnoVencimentoOut As Integer
            Dim AnoVencimentoValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.AnoVencimento)
            If Not AnoVencimentoValue.HasValue Then
                AnoVencimentoOut = 0
            Else
                AnoVencimentoOut = AnoVencimentoValue.Value
            End If
            Return AnoVencimentoOut
        End Get
        Set(ByVal value As Integer)
            Me.SetColumnValue(Columns.AnoVencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' False stores null; True sets 0 only when AnoVencimento is currently null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoVencimentoHasValue() As Boolean
        Get
            Return If(Me.GetColumnValue(Of Nullable(Of Integer))(Columns.AnoVencimento).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.AnoVencimento)
            If Not value Then
                Me.SetColumnValue(Columns.AnoVencimento, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                Me.SetColumnValue(Columns.AnoVencimento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0. Any Integer is stored unchanged on write, with no check against a range of
    ''' months.
    ''' </summary>
    <XmlAttribute("MesVencimento")> _
    Public Property MesVencimento() As Integer
        Get
            Dim MesVencimentoOut As Integer
            Dim MesVencimentoValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.MesVencimento)
            If Not MesVencimentoValue.HasValue Then
                MesVencimentoOut = 0
            Else
                MesVencimentoOut = MesVencimentoValue.Value
            End If
            Return MesVencimentoOut
        End Get
        Set(ByVal value As Integer)
            Me.SetColumnValue(Columns.MesVencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' False stores null; True sets 0 only when MesVencimento is currently null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MesVencimentoHasValue() As Boolean
        Get
            Return If(Me.GetColumnValue(Of Nullable(Of Integer))(Columns.MesVencimento).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.MesVencimento)
            If Not value Then
                Me.SetColumnValue(Columns.MesVencimento, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                Me.SetColumnValue(Columns.MesVencimento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as False, so an unset flag and an explicit False cannot be told apart without
    ''' ContadaHasValue.
    ''' </summary>
    <XmlAttribute("Contada")> _
    Public Property Contada() As Boolean
        Get
            Dim ContadaOut As Boolean
            Dim ContadaValue As Nullable(Of Boolean) = Me.GetColumnValue(Of Nullable(Of Boolean))(Columns.Contada)
            If Not ContadaValue.HasValue Then
                ContadaOut = False
            Else
                ContadaOut = ContadaValue.Value
            End If
            Return ContadaOut
        End Get
        Set(ByVal value As Boolean)
            Me.SetColumnValue(Columns.Contada, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ContadaHasValue() As Boolean
        Get
            Return If(Me.GetColumnValue(Of Nullable(Of Boolean))(Columns.Contada).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Boolean) = Me.GetColumnValue(Of Nullable(Of Boolean))(Columns.Contada)
            If Not value Then
                Me.SetColumnValue(Columns.Contada, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                ' Filling a missing flag stores False, matching what the getter already returned
                ' for null.
                Me.SetColumnValue(Columns.Contada, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0. As with the other integer columns, no range check is made on write.
    ''' </summary>
    <XmlAttribute("AnoCivil")> _
    Public Property AnoCivil() As Integer
        Get
            Dim AnoCivilOut As Integer
            Dim AnoCivilValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
            If Not AnoCivilValue.HasValue Then
                AnoCivilOut = 0
            Else
                AnoCivilOut = AnoCivilValue.Value
            End If
            Return AnoCivilOut
        End Get
        Set(ByVal value As Integer)
            Me.SetColumnValue(Columns.AnoCivil, value)
        End Set
    End Property

    ''' <summary>
    ''' False stores null; True sets 0 only when AnoCivil is currently null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoCivilHasValue() As Boolean
        Get
            Return If(Me.GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
            If Not value Then
                Me.SetColumnValue(Columns.AnoCivil, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                Me.SetColumnValue(Columns.AnoCivil, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' ID is read as a plain Integer because the column is declared non-nullable. The XML attribute
    ''' is named Id while the database column is ID.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            Return Me.GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            Me.SetColumnValue(Columns.Id, value)
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 1900-01-01. Use CreatedOnHasValue to tell a missing timestamp from a stored
    ''' one.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim CreatedOnOut As DateTime
            Dim CreatedOnValue As Nullable(Of DateTime) = Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not CreatedOnValue.HasValue Then
                CreatedOnOut = New DateTime(1900, 1, 1)
            Else
                CreatedOnOut = CreatedOnValue.Value
            End If
            Return CreatedOnOut
        End Get
        Set(ByVal value As DateTime)
            Me.SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' False stores null; True writes 1900-01-01 only when CreatedOn is currently null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return If(Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of DateTime) = Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                Me.SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                Me.SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns have no HasValue companion. The getter returns whatever GetColumnValue yields
    ''' for the column, with no substitution.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return Me.GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            Me.SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 1900-01-01, the same default used by the other date properties.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim ModifiedOnOut As DateTime
            Dim ModifiedOnValue As Nullable(Of DateTime) = Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not ModifiedOnValue.HasValue Then
                ModifiedOnOut = New DateTime(1900, 1, 1)
            Else
                ModifiedOnOut = ModifiedOnValue.Value
            End If
            Return ModifiedOnOut
        End Get
        Set(ByVal value As DateTime)
            Me.SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' False stores null; True writes 1900-01-01 only when ModifiedOn is currently null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return If(Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of DateTime) = Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                Me.SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                Me.SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returned and stored as given, with no substitution for null.
    ''' </summary>
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return Me.GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            Me.SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 1900-01-01. Check DeletedOnHasValue rather than this date to see whether a
    ''' deletion time was recorded.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim DeletedOnOut As DateTime
            Dim DeletedOnValue As Nullable(Of DateTime) = Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not DeletedOnValue.HasValue Then
                DeletedOnOut = New DateTime(1900, 1, 1)
            Else
                DeletedOnOut = DeletedOnValue.Value
            End If
            Return DeletedOnOut
        End Get
        Set(ByVal value As DateTime)
            Me.SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' False stores null; True writes 1900-01-01 only when DeletedOn is currently null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return If(Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Nullable(Of DateTime) = Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not value Then
                Me.SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                Me.SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returned and stored as given, like the other two string columns.
    ''' </summary>
    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return Me.GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            Me.SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region


#Region "Columns Struct"
    ''' <summary>
    ''' Column names for use with GetColumnValue, SetColumnValue, LoadByParam and query building.
    ''' Each matches a ColumnName in GetTableSchema, with Id mapped to the upper-case ID.
    ''' </summary>
    Public Structure Columns

        Public x As Integer
        Public Shared Funcionario As String = "Funcionario"
        Public Shared IDVencimento As String = "IDVencimento"
        Public Shared IDFalta As String = "IDFalta"
        Public Shared DataFalta As String = "DataFalta"
        Public Shared AnoVencimento As String = "AnoVencimento"
        Public Shared MesVencimento As String = "MesVencimento"
        Public Shared Contada As String = "Contada"
        Public Shared AnoCivil As String = "AnoCivil"
        Public Shared Id As String = "ID"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"

    End Structure

#End Region

    ''' <summary>
    ''' Creates and saves a new row from every non-key value; ID is not set because the column is
    ''' auto-incremented. The Integer, Boolean and DateTime parameters are non-nullable, so a row
    ''' inserted this way has a value in each of those columns.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFuncionario As Integer, ByVal varIDVencimento As Integer, ByVal varIDFalta As Integer, ByVal varDataFalta As DateTime, ByVal varAnoVencimento As Integer, ByVal varMesVencimento As Integer, ByVal varContada As Boolean, ByVal varAnoCivil As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' The parameterless constructor applies defaults and marks the instance new, which makes
        ' the Save below perform an insert.
        Dim item As New SubRefeicaoFalta()

        item.Funcionario = varFuncionario
        item.IDVencimento = varIDVencimento
        item.IDFalta = varIDFalta
        item.DataFalta = varDataFalta
        item.AnoVencimento = varAnoVencimento
        item.MesVencimento = varMesVencimento
        item.Contada = varContada
        item.AnoCivil = varAnoCivil
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' Save receives the acting user's name: the web request's user when an HttpContext exists,
        ' otherwise the current thread principal. Both branches read Identity.Name directly, so
        ' the calling context must supply a principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes every column of the row whose key is varId, including the creation and deletion
    ''' fields. Nothing is read from the database first, so columns that should keep their values
    ''' must be passed in with their current contents.
    ''' </summary>
    Public Shared Sub Update(ByVal varFuncionario As Integer, ByVal varIDVencimento As Integer, ByVal varIDFalta As Integer, ByVal varDataFalta As DateTime, ByVal varAnoVencimento As Integer, ByVal varMesVencimento As Integer, ByVal varContada As Boolean, ByVal varAnoCivil As Integer, ByVal varId As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New SubRefeicaoFalta()

        item.Funcionario = varFuncionario
        item.IDVencimento = varIDVencimento
        item.IDFalta = varIDFalta
        item.DataFalta = varDataFalta
        item.AnoVencimento = varAnoVencimento
        item.MesVencimento = varMesVencimento
        item.Contada = varContada
        item.AnoCivil = varAnoCivil
        item.Id = varId
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' Clearing IsNew after the properties are set makes Save update the row keyed on Id.
        ' Without it, the MarkNew in the parameterless constructor would cause a new row to be
        ' inserted.
        item.IsNew = False

        ' Same user-name choice as Insert: the web user when a request is active, otherwise the
        ' thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#Region "Typed Columns"

    ''' <summary>
    ''' The typed accessors index Schema.Columns by position. Index 0 is Funcionario, the first
    ''' column added in GetTableSchema, and every index below is tied to that add order.
    ''' </summary>
    Public Shared ReadOnly Property FuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property


    Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property


    Public Shared ReadOnly Property IDFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property


    ''' <summary>
    ''' Index 3 is DataFalta, the fourth column added.
    ''' </summary>
    Public Shared ReadOnly Property DataFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property


    Public Shared ReadOnly Property AnoVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property


    Public Shared ReadOnly Property MesVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property


    ''' <summary>
    ''' Index 6 is Contada, the seventh column added.
    ''' </summary>
    Public Shared ReadOnly Property ContadaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property


    Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property


    ''' <summary>
    ''' Index 8 is ID. It is the ninth column added, after the eight business columns, so it is not
    ''' the first entry in the list.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property


    ''' <summary>
    ''' Index 9 is CreatedOn, the first of the six columns added after ID.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property


    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property


    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property


    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property


    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property


    ''' <summary>
    ''' Index 14 is DeletedBy, the last of the fifteen columns added; it would fail at runtime if a
    ''' column were removed from the schema without updating these indexes.
    ''' </summary>
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property


#End Region

End Class
End Namespace
