' Maps rows of the C_ParametroSecundario table to objects through SubSonic's ActiveRecord base, so
' each instance holds one row whose columns are read and written by name through GetColumnValue
' and SetColumnValue. The table schema is built once, lazily, by GetTableSchema, stored in the
' shared BaseSchema and registered with the "SubSonicProviderEnsinoBasico" provider, and every
' constructor, CreateQuery and the positional column accessors depend on it existing first.
' Nullable integer columns appear as plain Integer properties that read null as 0, each paired
' with a HasValue flag that can test or clear the null. The shared Insert and Update helpers fill
' a fresh instance from arguments and save it under the current identity name.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization


Namespace LorroTix.DALENSINOBASICO


    ''' <summary>
    ''' This is an ActiveRecord class which wraps the C_ParametroSecundario table.
    ''' </summary>
    <Serializable()> _
    Public Class ParametroSecundario
        Inherits ActiveRecord(Of ParametroSecundario)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record: the schema is ensured before SetDefaults so defaults are
        ''' applied against known columns, and MarkNew makes a later Save insert rather than update.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub


        ''' <summary>
        ''' With True, ForceDefaults replaces SetDefaults; with False no defaults are applied at
        ''' all, so every column stays unset until assigned. Either way the record is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub


        ''' <summary>
        ''' Loads an existing row by primary key; MarkNew is not called here, so a later Save is
        ''' left to the base class's state after loading.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by one column and value; columnName is expected to be one of the names in the
        ''' Columns structure, such as Columns.Codigo.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Shared across all instances; the real work is skipped once IsSchemaInitialized is true,
        ''' so calling it from every constructor builds the schema once.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
        ''' <summary>
        ''' Builds the schema on first use when BaseSchema is still Nothing, so shared members such
        ''' as CreateQuery and the column accessors work before any instance has been constructed.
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
        ''' The order in which columns are added fixes their indices 0 to 8, which the shared column
        ''' accessors below read by position; adding or reordering a column here means renumbering
        ''' those accessors too.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("C_ParametroSecundario", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkParametroSecundario As New TableSchema.TableColumn(schema)
                colvarPkParametroSecundario.ColumnName = "PK_ParametroSecundario"
                colvarPkParametroSecundario.DataType = DbType.Int32
                colvarPkParametroSecundario.MaxLength = 0
                ' The database assigns this key on insert, which is why Insert never sets
                ' Pk_ParametroSecundario and Update must supply it.
                colvarPkParametroSecundario.AutoIncrement = True
                colvarPkParametroSecundario.IsNullable = False
                colvarPkParametroSecundario.IsPrimaryKey = True
                colvarPkParametroSecundario.IsForeignKey = False
                colvarPkParametroSecundario.IsReadOnly = False
                schema.Columns.Add(colvarPkParametroSecundario)

                ' Although named as a foreign key, the column is declared with IsForeignKey False
                ' and nullable, so the schema records no relation to another table.
                Dim colvarFkDisciplina As New TableSchema.TableColumn(schema)
                colvarFkDisciplina.ColumnName = "Fk_Disciplina"
                colvarFkDisciplina.DataType = DbType.Int32
                colvarFkDisciplina.MaxLength = 0
                colvarFkDisciplina.AutoIncrement = False
                colvarFkDisciplina.IsNullable = True
                colvarFkDisciplina.IsPrimaryKey = False
                colvarFkDisciplina.IsForeignKey = False
                colvarFkDisciplina.IsReadOnly = False
                schema.Columns.Add(colvarFkDisciplina)

                Dim colvarFkGrupoOpcaoDisciplinar As New TableSchema.TableColumn(schema)
                colvarFkGrupoOpcaoDisciplinar.ColumnName = "Fk_GrupoOpcaoDisciplinar"
                colvarFkGrupoOpcaoDisciplinar.DataType = DbType.Int32
                colvarFkGrupoOpcaoDisciplinar.MaxLength = 0
                colvarFkGrupoOpcaoDisciplinar.AutoIncrement = False
                colvarFkGrupoOpcaoDisciplinar.IsNullable = True
                colvarFkGrupoOpcaoDisciplinar.IsPrimaryKey = False
                colvarFkGrupoOpcaoDisciplinar.IsForeignKey = False
                colvarFkGrupoOpcaoDisciplinar.IsReadOnly = False
                schema.Columns.Add(colvarFkGrupoOpcaoDisciplinar)

                Dim colvarFkTipoDisciplina As New TableSchema.TableColumn(schema)
                colvarFkTipoDisciplina.ColumnName = "Fk_TipoDisciplina"
                colvarFkTipoDisciplina.DataType = DbType.Int32
                colvarFkTipoDisciplina.MaxLength = 0
                colvarFkTipoDisciplina.AutoIncrement = False
                colvarFkTipoDisciplina.IsNullable = True
                colvarFkTipoDisciplina.IsPrimaryKey = False
                colvarFkTipoDisciplina.IsForeignKey = False
                colvarFkTipoDisciplina.IsReadOnly = False
                schema.Columns.Add(colvarFkTipoDisciplina)

                Dim colvarParametro As New TableSchema.TableColumn(schema)
                colvarParametro.ColumnName = "Parametro"
                ' Non-Unicode text of at most 1000 characters; Codigo below uses the same type
                ' with a 250 limit.
                colvarParametro.DataType = DbType.AnsiString
                colvarParametro.MaxLength = 1000
                colvarParametro.AutoIncrement = False
                colvarParametro.IsNullable = True
                colvarParametro.IsPrimaryKey = False
                colvarParametro.IsForeignKey = False
                colvarParametro.IsReadOnly = False
                schema.Columns.Add(colvarParametro)

                Dim colvarCodigo As New TableSchema.TableColumn(schema)
                colvarCodigo.ColumnName = "Codigo"
                colvarCodigo.DataType = DbType.AnsiString
                colvarCodigo.MaxLength = 250
                colvarCodigo.AutoIncrement = False
                colvarCodigo.IsNullable = True
                colvarCodigo.IsPrimaryKey = False
                colvarCodigo.IsForeignKey = False
                colvarCodigo.IsReadOnly = False
                schema.Columns.Add(colvarCodigo)

                Dim colvarFkAreaParametro As New TableSchema.TableColumn(schema)
                colvarFkAreaParametro.ColumnName = "Fk_AreaParametro"
                colvarFkAreaParametro.DataType = DbType.Int32
                colvarFkAreaParametro.MaxLength = 0
                colvarFkAreaParametro.AutoIncrement = False
                colvarFkAreaParametro.IsNullable = True
                colvarFkAreaParametro.IsPrimaryKey = False
                colvarFkAreaParametro.IsForeignKey = False
                colvarFkAreaParametro.IsReadOnly = False
                schema.Columns.Add(colvarFkAreaParametro)

                Dim colvarAnoLectivo As New TableSchema.TableColumn(schema)
                colvarAnoLectivo.ColumnName = "AnoLectivo"
                colvarAnoLectivo.DataType = DbType.Int32
                colvarAnoLectivo.MaxLength = 0
                colvarAnoLectivo.AutoIncrement = False
                colvarAnoLectivo.IsNullable = True
                colvarAnoLectivo.IsPrimaryKey = False
                colvarAnoLectivo.IsForeignKey = False
                colvarAnoLectivo.IsReadOnly = False
                schema.Columns.Add(colvarAnoLectivo)

                Dim colvarOrdem As New TableSchema.TableColumn(schema)
                colvarOrdem.ColumnName = "Ordem"
                colvarOrdem.DataType = DbType.Int32
                colvarOrdem.MaxLength = 0
                colvarOrdem.AutoIncrement = False
                colvarOrdem.IsNullable = True
                colvarOrdem.IsPrimaryKey = False
                colvarOrdem.IsForeignKey = False
                colvarOrdem.IsReadOnly = False
                schema.Columns.Add(colvarOrdem)

                ' BaseSchema is set before the provider registration so that Schema returns this
                ' table without rebuilding, and registration lets queries resolve the table by
                ' name later.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_ParametroSecundario", schema)
            End If
        End Sub

        ''' <summary>
        ''' Reading Schema rather than BaseSchema guarantees the schema is built before the Query is
        ''' created.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        ''' <summary>
        ''' The XmlAttribute names decide how each column appears when the record is XML-serialized.
        ''' </summary>
        <XmlAttribute("Pk_ParametroSecundario")> _
        Public Property Pk_ParametroSecundario() As Integer
            Get
                ' The key is non-nullable, so it is read directly as Integer with no null
                ' handling.
                Return GetColumnValue(Of Integer)(Columns.Pk_ParametroSecundario)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_ParametroSecundario, value)
            End Set
        End Property

        <XmlAttribute("Fk_Disciplina")> _
        Public Property Fk_Disciplina() As Integer
            Get
                ' A NULL column reads as 0, so 0 here cannot tell a stored zero from a missing
                ' value; for example, a row with Fk_Disciplina NULL returns 0 here and False from
                ' Fk_DisciplinaHasValue.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
                If result.HasValue() Then
                    Return result.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                ' Assigning any Integer, including 0, stores a real value, so this setter can
                ' never write NULL; clearing needs the HasValue setter.
                SetColumnValue(Columns.Fk_Disciplina, value)
            End Set
        End Property

        ''' <summary>
        ''' Hidden from XML so the flag is not serialized alongside the column it describes. Setting
        ''' False writes NULL; setting True writes 0 only if the column is currently NULL, so a
        ''' value of 7 stays 7 while a NULL becomes 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_DisciplinaHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim v As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
                If Not value Then
                    SetColumnValue(Columns.Fk_Disciplina, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.Fk_Disciplina, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Same null-as-0 reading as Fk_Disciplina; check Fk_GrupoOpcaoDisciplinarHasValue to tell
        ''' NULL from 0.
        ''' </summary>
        <XmlAttribute("Fk_GrupoOpcaoDisciplinar")> _
        Public Property Fk_GrupoOpcaoDisciplinar() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GrupoOpcaoDisciplinar)
                If result.HasValue() Then
                    Return result.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, value)
            End Set
        End Property

        ''' <summary>
        ''' Same rules as Fk_DisciplinaHasValue: False writes NULL, True fills 0 only when the
        ''' column is NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_GrupoOpcaoDisciplinarHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GrupoOpcaoDisciplinar) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim v As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GrupoOpcaoDisciplinar)
                If Not value Then
                    SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Same null-as-0 reading as the other nullable keys; pair with Fk_TipoDisciplinaHasValue.
        ''' </summary>
        <XmlAttribute("Fk_TipoDisciplina")> _
        Public Property Fk_TipoDisciplina() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoDisciplina)
                If result.HasValue() Then
                    Return result.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_TipoDisciplina, value)
            End Set
        End Property

        ''' <summary>
        ''' False clears the column to NULL; True sets 0 only when it is NULL and keeps any existing
        ''' value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_TipoDisciplinaHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoDisciplina) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim v As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoDisciplina)
                If Not value Then
                    SetColumnValue(Columns.Fk_TipoDisciplina, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.Fk_TipoDisciplina, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Strings carry no HasValue companion; the getter returns whatever GetColumnValue gives
        ''' for the column, with no conversion.
        ''' </summary>
        <XmlAttribute("Parametro")> _
        Public Property Parametro() As String
            Get
                Return GetColumnValue(Of String)(Columns.Parametro)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Parametro, value)
            End Set
        End Property

        <XmlAttribute("Codigo")> _
        Public Property Codigo() As String
            Get
                Return GetColumnValue(Of String)(Columns.Codigo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Codigo, value)
            End Set
        End Property

        ''' <summary>
        ''' Same null-as-0 reading; Fk_AreaParametroHasValue distinguishes a NULL from a stored 0.
        ''' </summary>
        <XmlAttribute("Fk_AreaParametro")> _
        Public Property Fk_AreaParametro() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AreaParametro)
                If result.HasValue() Then
                    Return result.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_AreaParametro, value)
            End Set
        End Property

        ''' <summary>
        ''' False writes NULL; True writes 0 only when the column is currently NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_AreaParametroHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AreaParametro) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim v As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AreaParametro)
                If Not value Then
                    SetColumnValue(Columns.Fk_AreaParametro, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.Fk_AreaParametro, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' A NULL AnoLectivo reads as 0, so callers needing to tell it from a stored 0 must check
        ''' AnoLectivoHasValue.
        ''' </summary>
        <XmlAttribute("AnoLectivo")> _
        Public Property AnoLectivo() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
                If result.HasValue() Then
                    Return result.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLectivo, value)
            End Set
        End Property

        ''' <summary>
        ''' False writes NULL; True fills 0 only when the column is NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoLectivoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim v As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
                If Not value Then
                    SetColumnValue(Columns.AnoLectivo, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.AnoLectivo, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' A NULL Ordem reads as 0; OrdemHasValue tells the two apart.
        ''' </summary>
        <XmlAttribute("Ordem")> _
        Public Property Ordem() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem)
                If result.HasValue() Then
                    Return result.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Ordem, value)
            End Set
        End Property

        ''' <summary>
        ''' False writes NULL; True writes 0 only when Ordem is currently NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property OrdemHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim v As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem)
                If Not value Then
                    SetColumnValue(Columns.Ordem, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.Ordem, 0)
                End If
            End Set
        End Property

#End Region


#Region "Shared Insert"
        ''' <summary>
        ''' Every nullable integer column arrives as a plain Integer and is assigned through its
        ''' setter, so each is saved as a real value; passing 0 stores 0, never NULL. The key is
        ''' omitted because the database generates it.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Disciplina As Integer, ByVal varFk_GrupoOpcaoDisciplinar As Integer, ByVal varFk_TipoDisciplina As Integer, ByVal varParametro As String, ByVal varCodigo As String, ByVal varFk_AreaParametro As Integer, ByVal varAnoLectivo As Integer, ByVal varOrdem As Integer)
            Dim item As New ParametroSecundario()

            item.Fk_Disciplina = varFk_Disciplina

            item.Fk_GrupoOpcaoDisciplinar = varFk_GrupoOpcaoDisciplinar

            item.Fk_TipoDisciplina = varFk_TipoDisciplina

            item.Parametro = varParametro

            item.Codigo = varCodigo

            item.Fk_AreaParametro = varFk_AreaParametro

            item.AnoLectivo = varAnoLectivo

            item.Ordem = varOrdem

            ' Outside a web request the thread principal supplies the name passed to Save; inside
            ' one the request's user does.
            If System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            Else
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            End If
        End Sub

#End Region

#Region "Shared Update"
        ''' <summary>
        ''' Builds a fresh record without loading the existing row, so every column is overwritten
        ''' with the arguments, and nullable integers receive real values rather than NULL.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ParametroSecundario As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_GrupoOpcaoDisciplinar As Integer, ByVal varFk_TipoDisciplina As Integer, ByVal varParametro As String, ByVal varCodigo As String, ByVal varFk_AreaParametro As Integer, ByVal varAnoLectivo As Integer, ByVal varOrdem As Integer)
            Dim item As New ParametroSecundario()

            item.Pk_ParametroSecundario = varPk_ParametroSecundario

            item.Fk_Disciplina = varFk_Disciplina

            item.Fk_GrupoOpcaoDisciplinar = varFk_GrupoOpcaoDisciplinar

            item.Fk_TipoDisciplina = varFk_TipoDisciplina

            item.Parametro = varParametro

            item.Codigo = varCodigo

            item.Fk_AreaParametro = varFk_AreaParametro

            item.AnoLectivo = varAnoLectivo

            item.Ordem = varOrdem

            ' The constructor marked the record new, so this reset is required for Save to issue
            ' an update keyed by varPk_ParametroSecundario instead of inserting a new row.
            item.IsNew = False
            If System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            Else
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            End If
        End Sub

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Index 0 matches the first column added in GetTableSchema; each accessor below relies on
        ''' that same positional order.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ParametroSecundarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_GrupoOpcaoDisciplinarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TipoDisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property ParametroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AreaParametroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' The shared strings are the column names used as keys by the property getters and
        ''' setters; the key name keeps the uppercase "PK_" of the schema column, not the property's
        ''' "Pk_".
        ''' </summary>
        Public Structure Columns
            Public x As Integer

            Public Shared Pk_ParametroSecundario As String = "PK_ParametroSecundario"

            Public Shared Fk_Disciplina As String = "Fk_Disciplina"

            Public Shared Fk_GrupoOpcaoDisciplinar As String = "Fk_GrupoOpcaoDisciplinar"

            Public Shared Fk_TipoDisciplina As String = "Fk_TipoDisciplina"

            Public Shared Parametro As String = "Parametro"

            Public Shared Codigo As String = "Codigo"

            Public Shared Fk_AreaParametro As String = "Fk_AreaParametro"

            Public Shared AnoLectivo As String = "AnoLectivo"

            Public Shared Ordem As String = "Ordem"

        End Structure

#End Region

    End Class
End Namespace
