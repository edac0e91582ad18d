' Maps rows of the Escaloes table in the dbo schema to an active-record object built on SubSonic.
' The first constructor call, or the first read of Schema, builds the column metadata once. It
' stores that metadata as the shared base schema and registers it with the data provider so
' queries can resolve the table. Typed properties read and write values by the names in the
' Columns structure, and HasValue companions expose and control database nulls for the nullable
' value columns. Shared Insert and Update fill a fresh instance from their parameters and save it
' under the current web or thread user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' A class which represents the Escaloes table.
''' </summary>
<Serializable()> _
Public Class Escalo
    Inherits ActiveRecord(Of Escalo)

#Region ".ctors and Default Settings"

#Region "Constructors"
    ''' <summary>
    ''' Creates an unsaved record with the schema loaded and the base class defaults applied;
    ''' MarkNew runs last, so the record is flagged new after the default values are in place.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Passing True fills columns from database defaults through ForceDefaults; passing False skips
    ''' defaults entirely, unlike the parameterless constructor, which always calls SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Applies the base class defaults; called by every constructor except the Boolean one.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are applied before LoadByKey, not after, so values read from the row are not
    ''' overwritten by them.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching one column against a value; columnName should be one of the Columns
    ''' structure strings, for example Columns.Escalao.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Called at the start of every constructor so the shared schema exists before any column value
    ''' is read or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' This lazy path serves shared callers such as CreateQuery and the column accessors,
            ' which can run before any instance has been constructed.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' The guard makes the build run once; later calls return without touching the schema.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table
            ' The table is bound to a provider by name; the same name is used below when
            ' registering the schema, and the two must stay identical.
            schema = New TableSchema.Table("Escaloes", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkEscaloes As New TableSchema.TableColumn(schema)
            ' PK_Escaloes is the only primary key and the only auto-increment column; every other
            ' column is nullable, and no column is marked as a foreign key.
            colvarPkEscaloes.ColumnName = "PK_Escaloes"
            colvarPkEscaloes.DataType = DbType.Int32
            colvarPkEscaloes.MaxLength = 0
            ' The database generates this key, so Insert never assigns it, while Update must be
            ' given it explicitly.
            colvarPkEscaloes.AutoIncrement = True
            colvarPkEscaloes.IsNullable = False
            colvarPkEscaloes.IsPrimaryKey = True
            colvarPkEscaloes.IsForeignKey = False
            colvarPkEscaloes.IsReadOnly = False
            schema.Columns.Add(colvarPkEscaloes)

            Dim colvarIDGrupoEscalao As New TableSchema.TableColumn(schema)
            colvarIDGrupoEscalao.ColumnName = "IDGrupoEscalao"
            colvarIDGrupoEscalao.DataType = DbType.Int32
            colvarIDGrupoEscalao.MaxLength = 0
            colvarIDGrupoEscalao.AutoIncrement = False
            colvarIDGrupoEscalao.IsNullable = True
            colvarIDGrupoEscalao.IsPrimaryKey = False
            colvarIDGrupoEscalao.IsForeignKey = False
            colvarIDGrupoEscalao.IsReadOnly = False
            schema.Columns.Add(colvarIDGrupoEscalao)

            Dim colvarEscalao As New TableSchema.TableColumn(schema)
            colvarEscalao.ColumnName = "Escalao"
            colvarEscalao.DataType = DbType.AnsiString
            ' AnsiString columns carry a length limit, 50 characters here and 255 for the two
            ' user-name columns; the numeric, date and Boolean columns use 0.
            colvarEscalao.MaxLength = 50
            colvarEscalao.AutoIncrement = False
            colvarEscalao.IsNullable = True
            colvarEscalao.IsPrimaryKey = False
            colvarEscalao.IsForeignKey = False
            colvarEscalao.IsReadOnly = False
            schema.Columns.Add(colvarEscalao)

            Dim colvarIndice As New TableSchema.TableColumn(schema)
            colvarIndice.ColumnName = "Indice"
            colvarIndice.DataType = DbType.Int32
            colvarIndice.MaxLength = 0
            colvarIndice.AutoIncrement = False
            colvarIndice.IsNullable = True
            colvarIndice.IsPrimaryKey = False
            colvarIndice.IsForeignKey = False
            colvarIndice.IsReadOnly = False
            schema.Columns.Add(colvarIndice)

            Dim colvarAnos As New TableSchema.TableColumn(schema)
            colvarAnos.ColumnName = "Anos"
            colvarAnos.DataType = DbType.Int32
            colvarAnos.MaxLength = 0
            colvarAnos.AutoIncrement = False
            colvarAnos.IsNullable = True
            colvarAnos.IsPrimaryKey = False
            colvarAnos.IsForeignKey = False
            colvarAnos.IsReadOnly = False
            schema.Columns.Add(colvarAnos)

            Dim colvarVencimento As New TableSchema.TableColumn(schema)
            colvarVencimento.ColumnName = "Vencimento"
            ' Stored as Double, so the Vencimento property and Insert and Update work with
            ' floating-point values, not Decimal.
            colvarVencimento.DataType = DbType.Double
            colvarVencimento.MaxLength = 0
            colvarVencimento.AutoIncrement = False
            colvarVencimento.IsNullable = True
            colvarVencimento.IsPrimaryKey = False
            colvarVencimento.IsForeignKey = False
            colvarVencimento.IsReadOnly = False
            schema.Columns.Add(colvarVencimento)

            Dim colvarAdicional As New TableSchema.TableColumn(schema)
            colvarAdicional.ColumnName = "Adicional"
            colvarAdicional.DataType = DbType.Boolean
            colvarAdicional.MaxLength = 0
            colvarAdicional.AutoIncrement = False
            colvarAdicional.IsNullable = True
            colvarAdicional.IsPrimaryKey = False
            colvarAdicional.IsForeignKey = False
            colvarAdicional.IsReadOnly = False
            schema.Columns.Add(colvarAdicional)

            Dim colvarPosicaoRemuneratoria As New TableSchema.TableColumn(schema)
            colvarPosicaoRemuneratoria.ColumnName = "PosicaoRemuneratoria"
            colvarPosicaoRemuneratoria.DataType = DbType.AnsiString
            colvarPosicaoRemuneratoria.MaxLength = 50
            colvarPosicaoRemuneratoria.AutoIncrement = False
            colvarPosicaoRemuneratoria.IsNullable = True
            colvarPosicaoRemuneratoria.IsPrimaryKey = False
            colvarPosicaoRemuneratoria.IsForeignKey = False
            colvarPosicaoRemuneratoria.IsReadOnly = False
            schema.Columns.Add(colvarPosicaoRemuneratoria)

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

            ' The Schema property checks BaseSchema, so once it is assigned, later reads stop
            ' calling SetSQLProps.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("Escaloes", schema)
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Returns a new query over this table on each call; it reads Schema so it works before any
    ''' instance exists.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    <XmlAttribute("Pk_Escaloes")>
    Public Property Pk_Escaloes() As Integer
        Get
            ' The key is read directly as Integer, without the nullable handling the other numeric
            ' columns use.
            Return GetColumnValue(Of Integer)(Columns.Pk_Escaloes)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Escaloes, value)
        End Set
    End Property

    <XmlAttribute("IDGrupoEscalao")>
    Public Property IDGrupoEscalao() As Integer
        Get
            ' Reads the column as nullable; on null, Return Nothing in an Integer property yields
            ' 0, so a null and a stored 0 look the same here and IDGrupoEscalaoHasValue is how to
            ' tell them apart.
            Dim result = GetColumnValue(Of Integer?)(Columns.IDGrupoEscalao)
            If Not (result.HasValue) Then
                Return Nothing
            Else
                Return result
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDGrupoEscalao, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this helper out of XML output, which carries only the plain value attribute.
    ''' </summary>
    <XmlIgnore()>
    Public Property IDGrupoEscalaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.IDGrupoEscalao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim x = GetColumnValue(Of Integer?)(Columns.IDGrupoEscalao)
            ' False writes a database null; True writes 0 only when the column is currently null
            ' and leaves any existing value unchanged. Example: a null column becomes 0, while 7
            ' stays 7.
            If (Not value) Then
                SetColumnValue(Columns.IDGrupoEscalao, Nothing)
            ElseIf (value And (Not x.HasValue)) Then
                SetColumnValue(Columns.IDGrupoEscalao, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Escalao")>
    Public Property Escalao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Escalao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Escalao, value)
        End Set
    End Property

    <XmlAttribute("Indice")>
    Public Property Indice() As Integer
        Get
            ' Same rule as IDGrupoEscalao: a null Indice reads as 0.
            Dim result = GetColumnValue(Of Integer?)(Columns.Indice)
            If Not (result.HasValue) Then
                Return Nothing
            Else
                Return result
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Indice, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property IndiceHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Indice).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears Indice to null; True sets 0 only if it is null.
            Dim x = GetColumnValue(Of Integer?)(Columns.Indice)
            If (Not value) Then
                SetColumnValue(Columns.Indice, Nothing)
            ElseIf (value And (Not x.HasValue)) Then
                SetColumnValue(Columns.Indice, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Anos")>
    Public Property Anos() As Integer
        Get
            ' A null Anos reads as 0; use AnosHasValue to distinguish it from a stored 0.
            Dim result = GetColumnValue(Of Integer?)(Columns.Anos)
            If Not (result.HasValue) Then
                Return Nothing
            Else
                Return result
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Anos, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property AnosHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Anos).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears Anos to null; True sets 0 only when it is null, keeping an existing
            ' count.
            Dim x = GetColumnValue(Of Integer?)(Columns.Anos)
            If (Not value) Then
                SetColumnValue(Columns.Anos, Nothing)
            ElseIf (value And (Not x.HasValue)) Then
                SetColumnValue(Columns.Anos, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Vencimento")>
    Public Property Vencimento() As Double
        Get
            ' A null Vencimento reads as 0.0, indistinguishable from a stored zero without
            ' VencimentoHasValue.
            Dim result = GetColumnValue(Of Double?)(Columns.Vencimento)
            If Not (result.HasValue) Then
                Return Nothing
            Else
                Return result
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Vencimento, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property VencimentoHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.Vencimento).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears Vencimento to null; True writes 0 only when no value is stored.
            Dim x = GetColumnValue(Of Double?)(Columns.Vencimento)
            If (Not value) Then
                SetColumnValue(Columns.Vencimento, Nothing)
            ElseIf (value And (Not x.HasValue)) Then
                SetColumnValue(Columns.Vencimento, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Adicional")>
    Public Property Adicional() As Boolean
        Get
            ' A null Adicional reads as False, so only AdicionalHasValue separates null from a
            ' stored False.
            Dim result = GetColumnValue(Of Boolean?)(Columns.Adicional)
            If Not (result.HasValue) Then
                Return Nothing
            Else
                Return result
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Adicional, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property AdicionalHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.Adicional).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears Adicional to null; True writes False only when it is null, so an
            ' existing True survives.
            Dim x = GetColumnValue(Of Boolean?)(Columns.Adicional)
            If (Not value) Then
                SetColumnValue(Columns.Adicional, Nothing)
            ElseIf (value And (Not x.HasValue)) Then
                SetColumnValue(Columns.Adicional, False)
            End If
        End Set
    End Property

    <XmlAttribute("PosicaoRemuneratoria")>
    Public Property PosicaoRemuneratoria() As String
        Get
            Return GetColumnValue(Of String)(Columns.PosicaoRemuneratoria)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.PosicaoRemuneratoria, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn() As Date
        Get
            Dim result = GetColumnValue(Of Date?)(Columns.CreatedOn)
            ' A null CreatedOn reads as 1 January 1900, the same date the HasValue setter writes
            ' when a null is turned into a value.
            If Not (result.HasValue) Then
                Return New Date(1900, 1, 1)
            Else
                Return result
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears CreatedOn to null; True writes 1 January 1900 only when it is null.
            Dim x = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If (Not value) Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf (value And (Not x.HasValue)) Then
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn() As Date
        Get
            Dim result = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            ' A null ModifiedOn reads as 1 January 1900, matching CreatedOn's rule.
            If Not (result.HasValue) Then
                Return New Date(1900, 1, 1)
            Else
                Return result
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears ModifiedOn to null; True writes 1 January 1900 only when no date is
            ' stored.
            Dim x = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If (Not value) Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf (value And (Not x.HasValue)) Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region

#Region "Shared Static Insert and Update Methods"

    ''' <summary>
    ''' Every parameter passes through a typed, non-nullable setter, so this method cannot store
    ''' nulls: 0, False or the given date is written instead.
    ''' </summary>
    Public Shared Sub Insert(ByVal varIDGrupoEscalao As Integer, ByVal varEscalao As String, ByVal varIndice As Integer, ByVal varAnos As Integer, ByVal varVencimento As Double, ByVal varAdicional As Boolean, ByVal varPosicaoRemuneratoria As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
        ' The parameterless constructor applies defaults and marks the record new, so Save
        ' performs an insert.
        Dim item As New Escalo()

        item.IDGrupoEscalao = varIDGrupoEscalao

        item.Escalao = varEscalao

        item.Indice = varIndice

        item.Anos = varAnos

        item.Vencimento = varVencimento

        item.Adicional = varAdicional

        item.PosicaoRemuneratoria = varPosicaoRemuneratoria

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy


        ' The user name passed to Save comes from the web request when one exists, otherwise from
        ' the thread's principal, so the method also runs outside a web request.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds a detached record and does not load the row, so every column, CreatedOn and CreatedBy
    ''' included, is written from the arguments.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Escaloes As Integer, ByVal varIDGrupoEscalao As Integer, ByVal varEscalao As String, ByVal varIndice As Integer, ByVal varAnos As Integer, ByVal varVencimento As Double, ByVal varAdicional As Boolean, ByVal varPosicaoRemuneratoria As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
        Dim item As New Escalo()

        item.Pk_Escaloes = varPk_Escaloes

        item.IDGrupoEscalao = varIDGrupoEscalao

        item.Escalao = varEscalao

        item.Indice = varIndice

        item.Anos = varAnos

        item.Vencimento = varVencimento

        item.Adicional = varAdicional

        item.PosicaoRemuneratoria = varPosicaoRemuneratoria

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew after setting the key makes Save treat the record as existing and update
        ' the row with that PK_Escaloes instead of inserting a new one.
        item.IsNew = False

        ' Same user-name choice as Insert: web request first, then thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' These accessors return column metadata by position, so the indexes must follow the order of
    ''' the Adds in GetTableSchema; index 0 is the first column added.
    ''' </summary>
    Public Shared ReadOnly Property Pk_EscaloesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property IDGrupoEscalaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property EscalaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property IndiceColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property AnosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property VencimentoColumn() As TableSchema.TableColumn
        Get
            ' Index 5 is the sixth column added, Vencimento.
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property AdicionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property PosicaoRemuneratoriaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    ''' <summary>
    ''' Index 11 is the last of the twelve columns added.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Holds the column names that every property getter and setter uses; each string must match a
    ''' ColumnName in GetTableSchema. For example, the member Pk_Escaloes maps to "PK_Escaloes".
    ''' </summary>
    Public Structure Columns

        Public x As Integer

        ''' <summary>
        ''' The member name differs in case from the column name; lookups use the string value, not
        ''' the member name.
        ''' </summary>
        Public Shared Pk_Escaloes As String = "PK_Escaloes"

        Public Shared IDGrupoEscalao As String = "IDGrupoEscalao"

        Public Shared Escalao As String = "Escalao"

        Public Shared Indice As String = "Indice"

        Public Shared Anos As String = "Anos"

        Public Shared Vencimento As String = "Vencimento"

        Public Shared Adicional As String = "Adicional"

        Public Shared PosicaoRemuneratoria As String = "PosicaoRemuneratoria"

        Public Shared CreatedOn As String = "CreatedOn"

        Public Shared CreatedBy As String = "CreatedBy"

        Public Shared ModifiedOn As String = "ModifiedOn"

        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region

End Class
End Namespace
