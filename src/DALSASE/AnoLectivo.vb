' Maps one row of the dbo.D_AnoLectivo table onto a SubSonic ActiveRecord, so callers can load a
' row by key or by any column, change it through typed properties and save it. A shared table
' definition is built lazily and only once by GetTableSchema, and is registered with the provider.
' The constructors, Schema, CreateQuery and the indexed ...Column accessors all depend on that
' definition being built first. Getters and setters reach the base class's GetColumnValue and
' SetColumnValue through the names in the Columns structure, so those strings, the schema column
' names and the order of the Adds must agree. The shared Insert (nineteen arguments) and Update
' (twenty) fill a fresh instance and save it under the current web or thread user name.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' One row of dbo.D_AnoLectivo, read and written through the "SubSonicProviderGallerex" provider.
    ''' Nullable columns are exposed as plain values with fallbacks: 0, False, 1 January 1900 or
    ''' 0.0. Each ...HasValue property reports or changes whether the column is null.
    ''' </summary>
    <Serializable()> _
    Public Class AnoLectivo
        Inherits ActiveRecord(Of AnoLectivo)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds an unsaved record. The schema is ensured first so the table definition exists
        ''' before defaults are applied, and MarkNew flags the record as new so a later Save inserts
        ''' it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub


        ''' <summary>
        ''' Works like the parameterless constructor except that SetDefaults is never run. With
        ''' useDatabaseDefaults True, ForceDefaults is called instead; with False, no defaults are
        ''' applied at all before the record is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Wraps the base SetDefaults call. The parameterless, key and column-value constructors go
        ''' through it, while the Boolean constructor bypasses it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value. MarkNew is not called here, unlike the
        ''' two constructors that build a new record.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row whose column named columnName equals columnValue. columnName should be one
        ''' of the Columns structure strings so that it matches a schema column.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point that makes sure the table definition exists. Every constructor calls
        ''' it first, and the Schema property calls it lazily.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Returns the shared table definition, building it on first use while BaseSchema is still
        ''' Nothing. Because of this, shared callers such as CreateQuery and the ...Column accessors
        ''' work even before any instance has been constructed.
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
            ' The IsSchemaInitialized guard means the columns are built and registered once, not
            ' on every constructor call.
            If Not IsSchemaInitialized Then
                ' "SubSonicProviderGallerex" must name a configured provider. The same name is used in
                ' the AddSchema call at the end of this method, so change both together.
                Dim TP As TableSchema.Table = New TableSchema.Table("D_AnoLectivo", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' Columns are added below in a fixed order, and the indexed ...Column accessors
                ' rely on that order. Inserting or moving an Add shifts every later index.
                TP.Columns = New TableSchema.TableColumnCollection
                TP.SchemaName = "dbo"
                ' The primary key is an auto-incrementing, non-nullable Int32. Insert never
                ' assigns it, while Update must pass it to identify the row.
                Dim tmpColumn As New TableSchema.TableColumn(TP)
                With tmpColumn
                    .ColumnName = "PK_AnoLectivo"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = True
                    .IsNullable = False
                    .IsPrimaryKey = True
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn)
                End With
                ' From this column to the last, IsNullable is True for all nineteen, so the
                ' primary key above is the only column that can never be null.
                Dim tmpColumn1 As New TableSchema.TableColumn(TP)
                With tmpColumn1
                    .ColumnName = "FK_Escola"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn1)
                End With
                Dim tmpColumn2 As New TableSchema.TableColumn(TP)
                With tmpColumn2
                    .ColumnName = "Ano"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn2)
                End With
                ' The column is stored under the name AnoLectivo, but the property and Columns
                ' member that reach it are called AnoLectivoX.
                Dim tmpColumn3 As New TableSchema.TableColumn(TP)
                With tmpColumn3
                    .ColumnName = "AnoLectivo"
                    ' AnsiString with MaxLength 50, like CreatedBy and ModifiedBy. These three are
                    ' the only string columns and the only nullable ones without a ...HasValue
                    ' property.
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn3)
                End With
                Dim tmpColumn4 As New TableSchema.TableColumn(TP)
                With tmpColumn4
                    .ColumnName = "Activo"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn4)
                End With
                Dim tmpColumn5 As New TableSchema.TableColumn(TP)
                With tmpColumn5
                    .ColumnName = "PeriodoActivo"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn5)
                End With
                Dim tmpColumn6 As New TableSchema.TableColumn(TP)
                With tmpColumn6
                    ' Six DateTime columns follow as three start/end pairs for P1, P2 and P3, at
                    ' schema indexes 6 to 11.
                    .ColumnName = "P1DataInicio"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn6)
                End With
                Dim tmpColumn7 As New TableSchema.TableColumn(TP)
                With tmpColumn7
                    .ColumnName = "P1DataFim"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn7)
                End With
                Dim tmpColumn8 As New TableSchema.TableColumn(TP)
                With tmpColumn8
                    .ColumnName = "P2DataInicio"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn8)
                End With
                Dim tmpColumn9 As New TableSchema.TableColumn(TP)
                With tmpColumn9
                    .ColumnName = "P2DataFim"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn9)
                End With
                Dim tmpColumn10 As New TableSchema.TableColumn(TP)
                With tmpColumn10
                    .ColumnName = "P3DataInicio"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn10)
                End With
                Dim tmpColumn11 As New TableSchema.TableColumn(TP)
                With tmpColumn11
                    .ColumnName = "P3DataFim"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn11)
                End With
                Dim tmpColumn12 As New TableSchema.TableColumn(TP)
                With tmpColumn12
                    ' The audit columns CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are
                    ' declared like any other nullable column. Insert and Update take values for
                    ' them as arguments and also pass a user name to Save.
                    .ColumnName = "CreatedOn"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn12)
                End With
                Dim tmpColumn13 As New TableSchema.TableColumn(TP)
                With tmpColumn13
                    .ColumnName = "CreatedBy"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn13)
                End With
                Dim tmpColumn14 As New TableSchema.TableColumn(TP)
                With tmpColumn14
                    .ColumnName = "ModifiedOn"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn14)
                End With
                Dim tmpColumn15 As New TableSchema.TableColumn(TP)
                With tmpColumn15
                    .ColumnName = "ModifiedBy"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn15)
                End With
                Dim tmpColumn16 As New TableSchema.TableColumn(TP)
                With tmpColumn16
                    ' Four Double columns end the list: ValorMinimoRendimentoGALLEREX and
                    ' BolsaMeritoP1 to P3, at indexes 16 to 19.
                    .ColumnName = "ValorMinimoRendimentoGALLEREX"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn16)
                End With
                Dim tmpColumn17 As New TableSchema.TableColumn(TP)
                With tmpColumn17
                    .ColumnName = "BolsaMeritoP1"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn17)
                End With
                Dim tmpColumn18 As New TableSchema.TableColumn(TP)
                With tmpColumn18
                    .ColumnName = "BolsaMeritoP2"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn18)
                End With
                Dim tmpColumn19 As New TableSchema.TableColumn(TP)
                With tmpColumn19
                    .ColumnName = "BolsaMeritoP3"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False

                    TP.Columns.Add(tmpColumn19)
                End With
                ' BaseSchema is set so that Schema returns this table from now on. AddSchema then
                ' makes the same definition known to the provider under the table name
                ' D_AnoLectivo.
                BaseSchema = TP
                DataService.Providers("SubSonicProviderGallerex").AddSchema("D_AnoLectivo", TP)
            End If
        End Sub
#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Builds a Query over this table through the Schema property rather than BaseSchema, so a
        ''' first call still triggers the lazy build.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"
        ''' <summary>
        ''' The primary key is read as a plain Integer with no Nullable wrapper because
        ''' PK_AnoLectivo is the one non-nullable column. Update uses the setter to point a fresh
        ''' object at an existing row.
        ''' </summary>
        <XmlAttribute("Pk_AnoLectivo")> _
        Public Property Pk_AnoLectivo() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_AnoLectivo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_AnoLectivo, value)
            End Set
        End Property

        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola() As Integer
            Get
                ' Reads the column as Integer? so a database null need not convert to Integer.
                ' Example: a null FK_Escola gives Fk_Escola = 0 and Fk_EscolaHasValue = False, so
                ' only HasValue tells null apart from a stored 0.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' Always stores a concrete Integer, so assigning here replaces a null; null cannot
                ' be written through this setter.
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of XML output. A null column is therefore serialized as
        ''' its fallback (0 for Fk_Escola) and reads back as a stored 0, not as null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_Escola).HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    ' vbNullString is a null String reference in Visual Basic; passing it to
                    ' SetColumnValue is how the column is returned to no value.
                    SetColumnValue(Columns.Fk_Escola, vbNullString)
                Else
                    ' Reached only when value is True. The column is written only if it is
                    ' currently null, so an existing value survives: Fk_Escola holding 7 stays 7,
                    ' and a null one becomes 0.
                    If value And Not GetColumnValue(Of Integer?)(Columns.Fk_Escola).HasValue Then
                        SetColumnValue(Columns.Fk_Escola, 0)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("Ano")> _
        Public Property Ano() As Integer
            Get
                ' Same null-to-0 rule as Fk_Escola: a null Ano reads 0 while AnoHasValue reads
                ' False.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Ano, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AnoHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Ano).HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.Ano, vbNullString)
                Else
                    ' Setting AnoHasValue to True on a null Ano stores 0. Afterwards Ano still
                    ' reads 0, but AnoHasValue reads True.
                    If value And Not GetColumnValue(Of Integer?)(Columns.Ano).HasValue Then
                        SetColumnValue(Columns.Ano, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reaches the schema column AnoLectivo through Columns.AnoLectivoX, while the XML
        ''' attribute carries the AnoLectivoX name rather than the column name.
        ''' </summary>
        <XmlAttribute("AnoLectivoX")> _
        Public Property AnoLectivoX() As String
            Get
                ' String columns get no fallback and no HasValue check, unlike the numeric,
                ' Boolean and date properties.
                Return GetColumnValue(Of String)(Columns.AnoLectivoX)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.AnoLectivoX, value)
            End Set
        End Property

        <XmlAttribute("Activo")> _
        Public Property Activo() As Boolean
            Get
                ' A null Activo reads as False, the same as a stored False, so ActivoHasValue is
                ' the only way to tell the two apart.
                Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.Activo)
                Return If(result.HasValue, result.Value, False)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Activo, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ActivoHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Boolean?)(Columns.Activo).HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.Activo, vbNullString)
                Else
                    If value And Not GetColumnValue(Of Boolean?)(Columns.Activo).HasValue Then
                        ' Switching ActivoHasValue on for a null column stores False, which
                        ' matches the getter's fallback, so what Activo returns does not change.
                        SetColumnValue(Columns.Activo, False)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("PeriodoActivo")> _
        Public Property PeriodoActivo() As Integer
            Get
                ' A null value reads as 0; PeriodoActivoHasValue separates that from a stored 0.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.PeriodoActivo)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.PeriodoActivo, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property PeriodoActivoHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.PeriodoActivo).HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                ' Passing False clears the column even if it held a value. Example: PeriodoActivo
                ' 2 becomes null and then reads 0.
                If Not value Then
                    SetColumnValue(Columns.PeriodoActivo, vbNullString)
                Else
                    If value And Not GetColumnValue(Of Integer?)(Columns.PeriodoActivo).HasValue Then
                        SetColumnValue(Columns.PeriodoActivo, 0)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("P1DataInicio")> _
        Public Property P1DataInicio() As DateTime
            Get
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.P1DataInicio)
                ' A null P1DataInicio reads as a newly built 1 January 1900. A date comparison
                ' that skips P1DataInicioHasValue therefore sees 1900-01-01 in place of null.
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.P1DataInicio, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property P1DataInicioHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.P1DataInicio).HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.P1DataInicio, vbNullString)
                Else
                    If value And Not GetColumnValue(Of DateTime?)(Columns.P1DataInicio).HasValue Then
                        ' Writes the same 1 January 1900 value the getter falls back to, so
                        ' turning HasValue on for a null date makes that fallback a stored date.
                        SetColumnValue(Columns.P1DataInicio, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("P1DataFim")> _
        Public Property P1DataFim() As DateTime
            Get
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.P1DataFim)
                ' Same fallback as P1DataInicio, so a null end date and a null start date read as
                ' equal.
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.P1DataFim, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property P1DataFimHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.P1DataFim).HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.P1DataFim, vbNullString)
                Else
                    If value And Not GetColumnValue(Of DateTime?)(Columns.P1DataFim).HasValue Then
                        SetColumnValue(Columns.P1DataFim, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("P2DataInicio")> _
        Public Property P2DataInicio() As DateTime
            Get
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.P2DataInicio)
                ' The P2 pair follows the P1 pattern exactly: null reads as 1 January 1900, and
                ' P2DataInicioHasValue reports the real state.
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.P2DataInicio, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property P2DataInicioHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.P2DataInicio).HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.P2DataInicio, vbNullString)
                Else
                    If value And Not GetColumnValue(Of DateTime?)(Columns.P2DataInicio).HasValue Then
                        ' Only a null column is overwritten here; an already stored P2 start date
                        ' is left as it was.
                        SetColumnValue(Columns.P2DataInicio, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("P2DataFim")> _
        Public Property P2DataFim() As DateTime
            Get
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.P2DataFim)
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.P2DataFim, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property P2DataFimHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.P2DataFim).HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.P2DataFim, vbNullString)
                Else
                    If value And Not GetColumnValue(Of DateTime?)(Columns.P2DataFim).HasValue Then
                        SetColumnValue(Columns.P2DataFim, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("P3DataInicio")> _
        Public Property P3DataInicio() As DateTime
            Get
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.P3DataInicio)
                ' P3DataInicio sits at schema index 10, but it is read here by the name in
                ' Columns.P3DataInicio rather than by position.
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.P3DataInicio, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property P3DataInicioHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.P3DataInicio).HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.P3DataInicio, vbNullString)
                Else
                    If value And Not GetColumnValue(Of DateTime?)(Columns.P3DataInicio).HasValue Then
                        SetColumnValue(Columns.P3DataInicio, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("P3DataFim")> _
        Public Property P3DataFim() As DateTime
            Get
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.P3DataFim)
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.P3DataFim, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property P3DataFimHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.P3DataFim).HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    ' Passing False nulls P3DataFim; the getter then returns 1 January 1900 again.
                    SetColumnValue(Columns.P3DataFim, vbNullString)
                Else
                    If value And Not GetColumnValue(Of DateTime?)(Columns.P3DataFim).HasValue Then
                        SetColumnValue(Columns.P3DataFim, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                ' An unset creation date reads as 1 January 1900 rather than Nothing, so code that
                ' shows it should consult CreatedOnHasValue.
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, vbNullString)
                Else
                    If value And Not GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' String audit column with no fallback. Insert and Update copy their varCreatedBy argument
        ''' straight into it.
        ''' </summary>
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
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                ' A null value reads as 1 January 1900, the same as CreatedOn; ModifiedOnHasValue
                ' tells the two cases apart.
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, vbNullString)
                Else
                    If value And Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Like CreatedBy, it is stored and returned with no fallback. The Save calls in Insert and
        ''' Update take their user name separately from this property.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        <XmlAttribute("ValorMinimoRendimentoGALLEREX")> _
        Public Property ValorMinimoRendimentoGALLEREX() As Double
            Get
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.ValorMinimoRendimentoGALLEREX)
                ' Double columns fall back to 0.0 when null. Example: a null
                ' ValorMinimoRendimentoGALLEREX reads 0.0, and its HasValue reads False.
                Return If(result.HasValue, result.Value, 0.0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorMinimoRendimentoGALLEREX, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorMinimoRendimentoGALLEREXHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.ValorMinimoRendimentoGALLEREX).HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.ValorMinimoRendimentoGALLEREX, vbNullString)
                Else
                    ' Stores 0 only when the column was null, so a stored 12.5 survives when
                    ' HasValue is set to True again.
                    If value And Not GetColumnValue(Of Double?)(Columns.ValorMinimoRendimentoGALLEREX).HasValue Then
                        SetColumnValue(Columns.ValorMinimoRendimentoGALLEREX, 0)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("BolsaMeritoP1")> _
        Public Property BolsaMeritoP1() As Double
            Get
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.BolsaMeritoP1)
                ' The period 1 amount follows the same 0.0 fallback, so a stored 0.0 and a null
                ' look the same here.
                Return If(result.HasValue, result.Value, 0.0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.BolsaMeritoP1, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property BolsaMeritoP1HasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.BolsaMeritoP1).HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.BolsaMeritoP1, vbNullString)
                Else
                    ' Turning HasValue on for a null BolsaMeritoP1 stores 0, and the getter keeps
                    ' reading 0.0.
                    If value And Not GetColumnValue(Of Double?)(Columns.BolsaMeritoP1).HasValue Then
                        SetColumnValue(Columns.BolsaMeritoP1, 0)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("BolsaMeritoP2")> _
        Public Property BolsaMeritoP2() As Double
            Get
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.BolsaMeritoP2)
                ' The period 2 amount has the same 0.0 fallback; BolsaMeritoP2HasValue reports
                ' whether it is really null.
                Return If(result.HasValue, result.Value, 0.0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.BolsaMeritoP2, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property BolsaMeritoP2HasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.BolsaMeritoP2).HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.BolsaMeritoP2, vbNullString)
                Else
                    ' Writes 0 only when the column is null, so an existing amount is kept.
                    If value And Not GetColumnValue(Of Double?)(Columns.BolsaMeritoP2).HasValue Then
                        SetColumnValue(Columns.BolsaMeritoP2, 0)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("BolsaMeritoP3")> _
        Public Property BolsaMeritoP3() As Double
            Get
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.BolsaMeritoP3)
                ' The period 3 amount maps to the last schema column, index 19, and falls back to
                ' 0.0 when null.
                Return If(result.HasValue, result.Value, 0.0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.BolsaMeritoP3, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property BolsaMeritoP3HasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.BolsaMeritoP3).HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.BolsaMeritoP3, vbNullString)
                Else
                    ' Same rule as the other Double flags: only a null column is set to 0 when
                    ' value is True.
                    If value And Not GetColumnValue(Of Double?)(Columns.BolsaMeritoP3).HasValue Then
                        SetColumnValue(Columns.BolsaMeritoP3, 0)
                    End If
                End If
            End Set
        End Property

#End Region


        '''<Summary>
        '''Inserts a record, can be used with the Object Query Builder
        '''</Summary>
        Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varAno As Integer, ByVal varAnoLectivoX As String, ByVal varActivo As Boolean, ByVal varPeriodoActivo As Integer, ByVal varP1DataInicio As DateTime, ByVal varP1DataFim As DateTime, ByVal varP2DataInicio As DateTime, ByVal varP2DataFim As DateTime, ByVal varP3DataInicio As DateTime, ByVal varP3DataFim As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varValorMinimoRendimentoGALLEREX As Double, ByVal varBolsaMeritoP1 As Double, ByVal varBolsaMeritoP2 As Double, ByVal varBolsaMeritoP3 As Double)
            ' Starts from the parameterless constructor, so defaults are applied and the record is
            ' marked new before the arguments overwrite every column except the auto-increment
            ' key. Every argument goes through a plain-value setter, so no nullable column is left
            ' null here: varAno = 0 stores 0, not null.
            Dim item As New AnoLectivo()

            item.Fk_Escola = varFk_Escola

            item.Ano = varAno

            item.AnoLectivoX = varAnoLectivoX

            item.Activo = varActivo

            item.PeriodoActivo = varPeriodoActivo

            item.P1DataInicio = varP1DataInicio

            item.P1DataFim = varP1DataFim

            item.P2DataInicio = varP2DataInicio

            item.P2DataFim = varP2DataFim

            item.P3DataInicio = varP3DataInicio

            item.P3DataFim = varP3DataFim

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.ValorMinimoRendimentoGALLEREX = varValorMinimoRendimentoGALLEREX

            item.BolsaMeritoP1 = varBolsaMeritoP1

            item.BolsaMeritoP2 = varBolsaMeritoP2

            item.BolsaMeritoP3 = varBolsaMeritoP3

            ' Picks the user name passed to Save. Inside a web request it comes from
            ' HttpContext.Current.User; otherwise it comes from the thread's current principal, as
            ' in a service or console host.
            If System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            Else
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            End If
        End Sub

        '''<Summary>
        '''Updates a record, can be used with the Object Query Builder
        '''</Summary>
        Public Shared Sub Update(ByVal varPk_AnoLectivo As Integer, ByVal varFk_Escola As Integer, ByVal varAno As Integer, ByVal varAnoLectivoX As String, ByVal varActivo As Boolean, ByVal varPeriodoActivo As Integer, ByVal varP1DataInicio As DateTime, ByVal varP1DataFim As DateTime, ByVal varP2DataInicio As DateTime, ByVal varP2DataFim As DateTime, ByVal varP3DataInicio As DateTime, ByVal varP3DataFim As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varValorMinimoRendimentoGALLEREX As Double, ByVal varBolsaMeritoP1 As Double, ByVal varBolsaMeritoP2 As Double, ByVal varBolsaMeritoP3 As Double)
            ' Builds the record in memory without loading it, so all nineteen data columns are
            ' overwritten with the arguments. A caller changing one field must still pass the
            ' current values of the rest.
            Dim item As New AnoLectivo()

            ' The key argument identifies which existing row the save targets.
            item.Pk_AnoLectivo = varPk_AnoLectivo

            item.Fk_Escola = varFk_Escola

            item.Ano = varAno

            item.AnoLectivoX = varAnoLectivoX

            item.Activo = varActivo

            item.PeriodoActivo = varPeriodoActivo

            item.P1DataInicio = varP1DataInicio

            item.P1DataFim = varP1DataFim

            item.P2DataInicio = varP2DataInicio

            item.P2DataFim = varP2DataFim

            item.P3DataInicio = varP3DataInicio

            item.P3DataFim = varP3DataFim

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.ValorMinimoRendimentoGALLEREX = varValorMinimoRendimentoGALLEREX

            item.BolsaMeritoP1 = varBolsaMeritoP1

            item.BolsaMeritoP2 = varBolsaMeritoP2

            item.BolsaMeritoP3 = varBolsaMeritoP3

            ' Clearing IsNew, which the constructor set through MarkNew, makes Save update the
            ' existing row instead of inserting a new one. Without this line the call would
            ' attempt an insert.
            item.IsNew = False
            ' User-name selection is the same as in Insert: the web request user when there is
            ' one, else the thread principal.
            If System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            Else
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            End If
        End Sub

#Region "Columns Struct"
        ''' <summary>
        ''' Index 0 is the first column added in GetTableSchema, PK_AnoLectivo. Going through Schema
        ''' builds the definition if needed.
        ''' </summary>
        Public Shared ReadOnly Property Pk_AnoLectivoColumn() As TableSchema.TableColumn
            Get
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

        ''' <summary>
        ''' Index 3 is the AnoLectivo column, exposed under the AnoLectivoX name.
        ''' </summary>
        Public Shared ReadOnly Property AnoLectivoXColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property ActivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property PeriodoActivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        ''' <summary>
        ''' Indexes 6 to 11 cover the P1, P2 and P3 date pairs, in start-then-end order.
        ''' </summary>
        Public Shared ReadOnly Property P1DataInicioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property P1DataFimColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property P2DataInicioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property P2DataFimColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property P3DataInicioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property P3DataFimColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 12, CreatedOn, begins the four audit columns at 12 to 15.
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property ValorMinimoRendimentoGALLEREXColumn() As TableSchema.TableColumn
            Get
                ' Index 16; the three BolsaMerito accessors that follow take 17, 18 and 19.
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property BolsaMeritoP1Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property BolsaMeritoP2Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property BolsaMeritoP3Column() As TableSchema.TableColumn
            Get
                ' Index 19 is the highest valid position; a further accessor would first need a
                ' matching Add in GetTableSchema.
                Return Schema.Columns(19)
            End Get
        End Property

        ''' <summary>
        ''' Holds the database column names as shared strings for GetColumnValue, SetColumnValue and
        ''' LoadByParam. Each value must equal the ColumnName given in GetTableSchema.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance field or event, and
            ''' every name below is Shared, so x is the member that satisfies that rule.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' The member is named Pk_AnoLectivo, while the string keeps the schema spelling
            ''' PK_AnoLectivo.
            ''' </summary>
            Public Shared Pk_AnoLectivo As String = "PK_AnoLectivo"
            Public Shared Fk_Escola As String = "FK_Escola"
            Public Shared Ano As String = "Ano"
            ''' <summary>
            ''' The member is AnoLectivoX but the string is AnoLectivo, the real column name; the
            ''' AnoLectivoX property reads and writes through it.
            ''' </summary>
            Public Shared AnoLectivoX As String = "AnoLectivo"
            Public Shared Activo As String = "Activo"
            Public Shared PeriodoActivo As String = "PeriodoActivo"
            Public Shared P1DataInicio As String = "P1DataInicio"
            Public Shared P1DataFim As String = "P1DataFim"
            Public Shared P2DataInicio As String = "P2DataInicio"
            Public Shared P2DataFim As String = "P2DataFim"
            Public Shared P3DataInicio As String = "P3DataInicio"
            Public Shared P3DataFim As String = "P3DataFim"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared ValorMinimoRendimentoGALLEREX As String = "ValorMinimoRendimentoGALLEREX"
            Public Shared BolsaMeritoP1 As String = "BolsaMeritoP1"
            Public Shared BolsaMeritoP2 As String = "BolsaMeritoP2"
            ''' <summary>
            ''' Last of twenty names, one for each column added in GetTableSchema.
            ''' </summary>
            Public Shared BolsaMeritoP3 As String = "BolsaMeritoP3"

        End Structure
#End Region
    End Class
End Namespace
