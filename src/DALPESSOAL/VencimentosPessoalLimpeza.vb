' Maps one row of the dbo VencimentosPessoalLimpeza table onto a SubSonic ActiveRecord that can be
' created, loaded and saved through the SubSonicProviderGalmelioPessoal provider. GetTableSchema
' builds one shared schema, reached through Schema, and every constructor triggers it before any
' column is read or written; the typed column accessors and the Columns names rely on the order
' and spelling used there. Nullable number and date columns appear as plain properties, each
' paired with a HasValue flag that separates null from a stored zero or date. Shared Insert and
' Update helpers build a record from plain arguments and save it under the current user name.
Option Explicit On 

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' This is an ActiveRecord class which wraps the VencimentosPessoalLimpeza table.
''' </summary>
<Serializable()> _
Public Class VencimentosPessoalLimpeza
    Inherits ActiveRecord(Of VencimentosPessoalLimpeza)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record in a fixed order: the schema first so column storage exists, then
    ''' the in-code defaults, then MarkNew so a later Save inserts rather than updates.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one never applies the in-code defaults; with
    ''' useDatabaseDefaults True it asks SubSonic for the database defaults instead, and with False
    ''' neither set of defaults is applied. Either way the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()


        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Thin wrapper over the inherited SetDefaults, run by every constructor except the
    ''' useDatabaseDefaults one.
    ''' </summary>
    Private Sub InitSetDefaults()

        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by its primary key value; the defaults are set first and then replaced
    ''' by whatever the load returns. MarkNew is not called here, so the record's new or existing
    ''' state after the load is left to LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row whose named column equals columnValue; columnName is a database column name
    ''' such as those held in the Columns structure, not a property name.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared so it can run before any instance exists; it only forwards to GetTableSchema, which
    ''' does nothing once the schema has been built.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema Accessor"

    ''' <summary>
    ''' Lazy accessor used by CreateQuery and the typed column properties, so shared code can reach
    ''' the schema without first constructing a record.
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
    ''' Builds the column list for the table and registers it with the provider under the table
    ''' name. Column order here is a contract: the typed column properties below read Schema.Columns
    ''' by index 0 to 10, so inserting, removing or reordering a column shifts every later accessor.
    ''' </summary>
    Private Shared Sub GetTableSchema()


        ' Guard so repeated constructor calls reuse the first schema instead of rebuilding and
        ' re-registering it.
        If Not IsSchemaInitialized Then

            'Schema declaration
            Dim tblSchema As New TableSchema.Table("VencimentosPessoalLimpeza", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))

            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"

            ' Primary key generated by the database (AutoIncrement), which is why Insert never
            ' assigns it.
            Dim colvarPk_VencimentoPessoalLimpeza As New TableSchema.TableColumn(tblSchema)
            With colvarPk_VencimentoPessoalLimpeza
                .ColumnName = "PK_VencimentoPessoalLimpeza"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = True
                .IsNullable = False
                .IsPrimaryKey = True
                .IsForeignKey = False
                .IsReadOnly = False
            End With

            tblSchema.Columns.Add(colvarPk_VencimentoPessoalLimpeza)

            ' Although named like a key into another table, this column is declared nullable with
            ' IsForeignKey False, so this schema describes no relation.
            Dim colvarFk_Vencimento As New TableSchema.TableColumn(tblSchema)
            With colvarFk_Vencimento
                .ColumnName = "FK_Vencimento"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With

            tblSchema.Columns.Add(colvarFk_Vencimento)

            ' The five Double columns that follow are all nullable; MaxLength 0 is used for every
            ' non-text column in this schema.
            Dim colvarNumeroHoras As New TableSchema.TableColumn(tblSchema)
            With colvarNumeroHoras
                .ColumnName = "NumeroHoras"
                .DataType = DbType.Double
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With

            tblSchema.Columns.Add(colvarNumeroHoras)

            Dim colvarValorHora As New TableSchema.TableColumn(tblSchema)
            With colvarValorHora
                .ColumnName = "ValorHora"
                .DataType = DbType.Double
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With

            tblSchema.Columns.Add(colvarValorHora)

            Dim colvarValorTotal As New TableSchema.TableColumn(tblSchema)
            With colvarValorTotal
                .ColumnName = "ValorTotal"
                .DataType = DbType.Double
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With

            tblSchema.Columns.Add(colvarValorTotal)

            Dim colvarRetroactivoAno As New TableSchema.TableColumn(tblSchema)
            With colvarRetroactivoAno
                .ColumnName = "RetroactivoAno"
                .DataType = DbType.Double
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With

            tblSchema.Columns.Add(colvarRetroactivoAno)

            Dim colvarRetroactivoAnosAntriores As New TableSchema.TableColumn(tblSchema)
            With colvarRetroactivoAnosAntriores
                .ColumnName = "RetroactivoAnosAntriores"
                .DataType = DbType.Double
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With

            tblSchema.Columns.Add(colvarRetroactivoAnosAntriores)

            ' Audit columns: two nullable DateTime columns and two AnsiString columns capped at
            ' 255 characters, backing the CreatedOn, CreatedBy, ModifiedOn and ModifiedBy
            ' properties.
            Dim colvarCreatedOn As New TableSchema.TableColumn(tblSchema)
            With colvarCreatedOn
                .ColumnName = "CreatedOn"
                .DataType = DbType.DateTime
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With

            tblSchema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(tblSchema)
            With colvarCreatedBy
                .ColumnName = "CreatedBy"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With

            tblSchema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(tblSchema)
            With colvarModifiedOn
                .ColumnName = "ModifiedOn"
                .DataType = DbType.DateTime
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With

            tblSchema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(tblSchema)
            With colvarModifiedBy
                .ColumnName = "ModifiedBy"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With

            tblSchema.Columns.Add(colvarModifiedBy)

            ' Schema tests BaseSchema for Nothing to decide whether a build is still needed, so it
            ' is assigned here once all columns are in place.
            BaseSchema = tblSchema
            ' The provider name used for registration must match the one passed to the Table
            ' constructor above, or the schema and the data service would refer to different
            ' providers.
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosPessoalLimpeza",tblSchema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a SubSonic Query over this table, built from Schema so the schema exists even if no
    ''' record has been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' The XML attribute keeps the property's mixed-case spelling, while the database column is
    ''' PK_VencimentoPessoalLimpeza as listed in Columns.
    ''' </summary>
    <XmlAttribute("Pk_VencimentoPessoalLimpeza")> _
    Public Property Pk_VencimentoPessoalLimpeza() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoPessoalLimpeza)
        End Get

        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_VencimentoPessoalLimpeza, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable column exposed as a plain Integer, so a stored null and a stored 0 both read as 0;
    ''' use Fk_VencimentoHasValue to tell them apart.
    ''' </summary>
    <XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento() As Integer
        Get
            Dim __fk_vencimento_ As New Nullable(Of Integer)
            __fk_vencimento_ = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)

            If Not __fk_vencimento_.HasValue Then
                ' Nothing converted to Integer is 0, so a null column returns 0 here.
                Return Nothing
            Else
                Return __fk_vencimento_.Value
            End If
        End Get

        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Writing False stores null; writing True stores 0 only when the column is null and leaves an
    ''' existing value untouched. Example: null becomes 0, 42 stays 42, and either becomes null
    ''' after setting False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_VencimentoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            Dim __fk_vencimento_ As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)

            If Not value Then
                ' Because the Fk_Vencimento setter takes a plain Integer, this branch is the only
                ' way to put a null back into the column.
                SetColumnValue(Columns.Fk_Vencimento, Nothing)
            ElseIf value And Not __fk_vencimento_.HasValue Then
                SetColumnValue(Columns.Fk_Vencimento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as Fk_Vencimento but Double: a null reads as 0.0, and assigning 0 stores a
    ''' zero, not a null; NumeroHorasHasValue separates the two.
    ''' </summary>
    <XmlAttribute("NumeroHoras")> _
    Public Property NumeroHoras() As Double
        Get
            Dim __numerohoras_ As New Nullable(Of Double)
            __numerohoras_ = GetColumnValue(Of Nullable(Of Double))(Columns.NumeroHoras)

            If Not __numerohoras_.HasValue Then
                Return Nothing
            Else
                Return __numerohoras_.Value
            End If
        End Get

        Set(ByVal value As Double)
            SetColumnValue(Columns.NumeroHoras, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null column stores 0; on a column holding 7.5 it changes nothing; setting
    ''' False stores null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumeroHorasHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.NumeroHoras).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            Dim __numerohoras_ As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumeroHoras)

            If Not value Then
                SetColumnValue(Columns.NumeroHoras, Nothing)
            ElseIf value And Not __numerohoras_.HasValue Then
                SetColumnValue(Columns.NumeroHoras, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double read through the same null-to-zero pattern, so check ValorHoraHasValue
    ''' before treating 0 as a stored value.
    ''' </summary>
    <XmlAttribute("ValorHora")> _
    Public Property ValorHora() As Double
        Get
            Dim __valorhora_ As New Nullable(Of Double)
            __valorhora_ = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHora)

            If Not __valorhora_.HasValue Then
                Return Nothing
            Else
                Return __valorhora_.Value
            End If
        End Get

        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorHora, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorHoraHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorHora).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            Dim __valorhora_ As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHora)

            If Not value Then
                SetColumnValue(Columns.ValorHora, Nothing)
            ElseIf value And Not __valorhora_.HasValue Then
                SetColumnValue(Columns.ValorHora, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' ValorTotal is stored independently; nothing in this class derives it from NumeroHoras and
    ''' ValorHora, so callers keep the three consistent themselves.
    ''' </summary>
    <XmlAttribute("ValorTotal")> _
    Public Property ValorTotal() As Double
        Get
            Dim __valortotal_ As New Nullable(Of Double)
            __valortotal_ = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotal)

            If Not __valortotal_.HasValue Then
                Return Nothing
            Else
                Return __valortotal_.Value
            End If
        End Get

        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorTotal, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorTotalHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotal).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            Dim __valortotal_ As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotal)

            If Not value Then
                SetColumnValue(Columns.ValorTotal, Nothing)
            ElseIf value And Not __valortotal_.HasValue Then
                SetColumnValue(Columns.ValorTotal, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double read through the same null-to-zero pattern; pair it with
    ''' RetroactivoAnoHasValue.
    ''' </summary>
    <XmlAttribute("RetroactivoAno")> _
    Public Property RetroactivoAno() As Double
        Get
            Dim __retroactivoano_ As New Nullable(Of Double)
            __retroactivoano_ = GetColumnValue(Of Nullable(Of Double))(Columns.RetroactivoAno)

            If Not __retroactivoano_.HasValue Then
                Return Nothing
            Else
                Return __retroactivoano_.Value
            End If
        End Get

        Set(ByVal value As Double)
            SetColumnValue(Columns.RetroactivoAno, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RetroactivoAnoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.RetroactivoAno).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            Dim __retroactivoano_ As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RetroactivoAno)

            If Not value Then
                SetColumnValue(Columns.RetroactivoAno, Nothing)
            ElseIf value And Not __retroactivoano_.HasValue Then
                SetColumnValue(Columns.RetroactivoAno, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The spelling RetroactivoAnosAntriores is the database column name held in Columns and in the
    ''' schema; changing it in one place but not the other breaks the column lookup.
    ''' </summary>
    <XmlAttribute("RetroactivoAnosAntriores")> _
    Public Property RetroactivoAnosAntriores() As Double
        Get
            Dim __retroactivoanosantriores_ As New Nullable(Of Double)
            __retroactivoanosantriores_ = GetColumnValue(Of Nullable(Of Double))(Columns.RetroactivoAnosAntriores)

            If Not __retroactivoanosantriores_.HasValue Then
                Return Nothing
            Else
                Return __retroactivoanosantriores_.Value
            End If
        End Get

        Set(ByVal value As Double)
            SetColumnValue(Columns.RetroactivoAnosAntriores, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RetroactivoAnosAntrioresHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.RetroactivoAnosAntriores).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            Dim __retroactivoanosantriores_ As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RetroactivoAnosAntriores)

            If Not value Then
                SetColumnValue(Columns.RetroactivoAnosAntriores, Nothing)
            ElseIf value And Not __retroactivoanosantriores_.HasValue Then
                SetColumnValue(Columns.RetroactivoAnosAntriores, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable DateTime; a null reads as 1 January 1900 rather than Date.MinValue, so that date is
    ''' ambiguous and CreatedOnHasValue is the reliable null test.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Dim __createdon_ As New Nullable(Of Date)
            __createdon_ = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)

            If Not __createdon_.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return __createdon_.Value
            End If
        End Get

        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a null column stores 1 January 1900, the same date the getter returns for
    ''' null, so the property reads the same before and after while HasValue flips to True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            Dim __createdon_ As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)

            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not __createdon_.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Text columns are returned as GetColumnValue gives them, with no substitute value for null,
    ''' unlike the number and date properties.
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

    ''' <summary>
    ''' Same 1900-01-01 fallback as CreatedOn; nothing in this class updates ModifiedOn when a
    ''' record is saved, so the caller sets it.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            Dim __modifiedon_ As New Nullable(Of Date)
            __modifiedon_ = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)

            If Not __modifiedon_.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return __modifiedon_.Value
            End If
        End Get

        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Mirrors CreatedOnHasValue: False stores null, True stores the 1900 date only when the column
    ''' is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            Dim __modifiedon_ As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)

            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not __modifiedon_.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain String column limited to 255 characters by the schema; this setter does not shorten
    ''' longer values.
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

#End Region

#Region "Inserts and Updates"
    ''' <summary>
    '''  Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varNumeroHoras As Double, ByVal varValorHora As Double, ByVal varValorTotal As Double, ByVal varRetroactivoAno As Double, ByVal varRetroactivoAnosAntriores As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        ' The parameterless constructor supplies the defaults and marks the record new, so Save
        ' issues an insert. Every parameter is non-nullable, so each nullable column receives a
        ' value; storing a null requires an instance and the HasValue setters.
        Dim item As New VencimentosPessoalLimpeza()

        item.Fk_Vencimento = varFk_Vencimento

        item.NumeroHoras = varNumeroHoras

        item.ValorHora = varValorHora

        item.ValorTotal = varValorTotal

        item.RetroactivoAno = varRetroactivoAno

        item.RetroactivoAnosAntriores = varRetroactivoAnosAntriores

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy


        ' Save is given a user name: the web request's identity when running under ASP.NET,
        ' otherwise the current thread principal's.
        If Web.HttpContext.Current IsNot Nothing Then
            item.Save(Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    '''  Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_VencimentoPessoalLimpeza As Integer, ByVal varFk_Vencimento As Integer, ByVal varNumeroHoras As Double, ByVal varValorHora As Double, ByVal varValorTotal As Double, ByVal varRetroactivoAno As Double, ByVal varRetroactivoAnosAntriores As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        ' Builds a fresh record instead of loading the row, so every column, including CreatedOn
        ' and CreatedBy, is set from the arguments; callers must pass the existing values for
        ' anything that should stay.
        Dim item As New VencimentosPessoalLimpeza()

        ' The key is the only thing that selects which row this save targets.
        item.Pk_VencimentoPessoalLimpeza = varPk_VencimentoPessoalLimpeza

        item.Fk_Vencimento = varFk_Vencimento

        item.NumeroHoras = varNumeroHoras

        item.ValorHora = varValorHora

        item.ValorTotal = varValorTotal

        item.RetroactivoAno = varRetroactivoAno

        item.RetroactivoAnosAntriores = varRetroactivoAnosAntriores

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' The constructor marked the record new; clearing IsNew turns Save into an update of the
        ' row with this key instead of an insert.
        item.IsNew = False

        If Web.HttpContext.Current IsNot Nothing Then
            item.Save(Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each typed column reads Schema.Columns by position, so the index must match the order of
    ''' Columns.Add in GetTableSchema: 0 is the key and 10 is ModifiedBy.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VencimentoPessoalLimpezaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroHorasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ValorHoraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property ValorTotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property RetroactivoAnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property RetroactivoAnosAntrioresColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Database column names as shared strings, used by the properties with GetColumnValue and
    ''' SetColumnValue; each must equal the ColumnName given in GetTableSchema, for example
    ''' PK_VencimentoPessoalLimpeza rather than the property spelling.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member, which this field
        ''' supplies because every name below is Shared.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_VencimentoPessoalLimpeza As String = "PK_VencimentoPessoalLimpeza"
        Public Shared Fk_Vencimento As String = "FK_Vencimento"
        Public Shared NumeroHoras As String = "NumeroHoras"
        Public Shared ValorHora As String = "ValorHora"
        Public Shared ValorTotal As String = "ValorTotal"
        Public Shared RetroactivoAno As String = "RetroactivoAno"
        Public Shared RetroactivoAnosAntriores As String = "RetroactivoAnosAntriores"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure

#End Region

End Class
End Namespace
