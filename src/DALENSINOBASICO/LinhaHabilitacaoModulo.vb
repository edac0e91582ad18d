' Maps one row of the A_LinhaHabilitacaoModulo table onto a SubSonic ActiveRecord object. Every
' constructor first calls SetSQLProps, which builds the table schema once and registers it with
' the "SubSonicProviderEnsinoBasico" provider, so defaults, loading and queries always find a
' schema. Typed properties read and write row values through GetColumnValue and SetColumnValue,
' keyed by the name strings in the Columns structure. Nullable date and Boolean columns also get a
' HasValue companion and a fallback value when they are NULL. The shared Insert and Update methods
' fill a new instance from their parameters and save it under the current user's name.
#Region "1. Using Statements"

Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Xml.Serialization
#End Region

Namespace LorroTix.DALENSINOBASICO

#Region "2. Class's Code"

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the A_LinhaHabilitacaoModulo table.
    ''' </summary>
    <Serializable()> _
    Public Class LinhaHabilitacaoModulo
        Inherits ActiveRecord(Of LinhaHabilitacaoModulo)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' New-record constructor: the schema is set up first, then SetDefaults applies the default
        ''' values, and MarkNew makes a later Save insert a row rather than update one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults: with True the
        ''' database defaults come from ForceDefaults, and with False the record gets no defaults at
        ''' all, but it is still marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Wraps SetDefaults for the constructors that use the ordinary defaults, which are all of
        ''' them except the Boolean one.
        ''' </summary>
        Private Sub InitSetDefaults()

            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID; it does not call MarkNew, so the record's
        ''' new or loaded state is left to LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by any column: columnName is a database column name, such as a value from the
        ''' Columns structure, and columnValue is the value to match.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Only delegates to GetTableSchema, which holds the guard that makes the schema build
        ''' happen once.
        ''' </summary>
        Protected Shared Sub SetSQLProps()

            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema on first access, so shared members such as CreateQuery and the typed
        ''' column accessors work before any instance has been constructed.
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
        ''' Once IsSchemaInitialized is true, repeat calls do nothing; the first call stores the
        ''' built table in BaseSchema and adds it to the provider.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tableSchema As TableSchema.Table = New TableSchema.Table("A_LinhaHabilitacaoModulo", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                tableSchema.Columns = New TableSchema.TableColumnCollection()
                tableSchema.SchemaName = "dbo"
                'columns

                Dim colvarPk_LinhaHabilitacaoModulo As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                ' Columns are added in a fixed order, and that order is what the typed column
                ' accessors rely on: this one is index 0 and NotaPositiva is index 13, so
                ' inserting, removing or reordering a column shifts every accessor after it.
                colvarPk_LinhaHabilitacaoModulo.ColumnName = "PK_LinhaHabilitacaoModulo"
                colvarPk_LinhaHabilitacaoModulo.DataType = DbType.Int32
                colvarPk_LinhaHabilitacaoModulo.MaxLength = 0
                ' Identity column: the database generates the value on insert, which is why Insert
                ' never assigns Pk_LinhaHabilitacaoModulo.
                colvarPk_LinhaHabilitacaoModulo.AutoIncrement = True
                colvarPk_LinhaHabilitacaoModulo.IsNullable = False
                colvarPk_LinhaHabilitacaoModulo.IsPrimaryKey = True
                colvarPk_LinhaHabilitacaoModulo.IsForeignKey = False
                colvarPk_LinhaHabilitacaoModulo.IsReadOnly = False
                tableSchema.Columns.Add(colvarPk_LinhaHabilitacaoModulo)

                Dim colvarFk_HabilitacoesProfij As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                ' The FK_ columns are plain required Int32 columns here, with IsForeignKey False,
                ' so the schema itself records no relationships to other tables.
                colvarFk_HabilitacoesProfij.ColumnName = "FK_HabilitacoesProfij"
                colvarFk_HabilitacoesProfij.DataType = DbType.Int32
                colvarFk_HabilitacoesProfij.MaxLength = 0
                colvarFk_HabilitacoesProfij.AutoIncrement = False
                colvarFk_HabilitacoesProfij.IsNullable = False
                colvarFk_HabilitacoesProfij.IsPrimaryKey = False
                colvarFk_HabilitacoesProfij.IsForeignKey = False
                colvarFk_HabilitacoesProfij.IsReadOnly = False
                tableSchema.Columns.Add(colvarFk_HabilitacoesProfij)

                Dim colvarFk_Modulo As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarFk_Modulo.ColumnName = "FK_Modulo"
                colvarFk_Modulo.DataType = DbType.Int32
                colvarFk_Modulo.MaxLength = 0
                colvarFk_Modulo.AutoIncrement = False
                colvarFk_Modulo.IsNullable = False
                colvarFk_Modulo.IsPrimaryKey = False
                colvarFk_Modulo.IsForeignKey = False
                colvarFk_Modulo.IsReadOnly = False
                tableSchema.Columns.Add(colvarFk_Modulo)

                Dim colvarFk_AnoEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarFk_AnoEscolar.ColumnName = "FK_AnoEscolar"
                colvarFk_AnoEscolar.DataType = DbType.Int32
                colvarFk_AnoEscolar.MaxLength = 0
                colvarFk_AnoEscolar.AutoIncrement = False
                colvarFk_AnoEscolar.IsNullable = False
                colvarFk_AnoEscolar.IsPrimaryKey = False
                colvarFk_AnoEscolar.IsForeignKey = False
                colvarFk_AnoEscolar.IsReadOnly = False
                tableSchema.Columns.Add(colvarFk_AnoEscolar)

                Dim colvarFk_Turma As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarFk_Turma.ColumnName = "FK_Turma"
                colvarFk_Turma.DataType = DbType.Int32
                colvarFk_Turma.MaxLength = 0
                colvarFk_Turma.AutoIncrement = False
                colvarFk_Turma.IsNullable = False
                colvarFk_Turma.IsPrimaryKey = False
                colvarFk_Turma.IsForeignKey = False
                colvarFk_Turma.IsReadOnly = False
                tableSchema.Columns.Add(colvarFk_Turma)

                Dim colvarTipoComponente As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarTipoComponente.ColumnName = "TipoComponente"
                ' AnsiString maps to a non-Unicode text column, and MaxLength 50 is its width.
                ' TipoComponente is the only required text column.
                colvarTipoComponente.DataType = DbType.AnsiString
                colvarTipoComponente.MaxLength = 50
                colvarTipoComponente.AutoIncrement = False
                colvarTipoComponente.IsNullable = False
                colvarTipoComponente.IsPrimaryKey = False
                colvarTipoComponente.IsForeignKey = False
                colvarTipoComponente.IsReadOnly = False
                tableSchema.Columns.Add(colvarTipoComponente)

                Dim colvarFk_AvaliacaoQuantitativaQualitativa As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarFk_AvaliacaoQuantitativaQualitativa.ColumnName = "FK_AvaliacaoQuantitativaQualitativa"
                colvarFk_AvaliacaoQuantitativaQualitativa.DataType = DbType.Int32
                colvarFk_AvaliacaoQuantitativaQualitativa.MaxLength = 0
                colvarFk_AvaliacaoQuantitativaQualitativa.AutoIncrement = False
                colvarFk_AvaliacaoQuantitativaQualitativa.IsNullable = False
                colvarFk_AvaliacaoQuantitativaQualitativa.IsPrimaryKey = False
                colvarFk_AvaliacaoQuantitativaQualitativa.IsForeignKey = False
                colvarFk_AvaliacaoQuantitativaQualitativa.IsReadOnly = False
                tableSchema.Columns.Add(colvarFk_AvaliacaoQuantitativaQualitativa)

                ' From CreatedOn onward every column is nullable. Of these, the DateTime and
                ' Boolean ones get HasValue properties, while the string ones simply return
                ' Nothing when NULL.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                tableSchema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tableSchema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                tableSchema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tableSchema.Columns.Add(colvarModifiedBy)

                Dim colvarNota As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarNota.ColumnName = "Nota"
                colvarNota.DataType = DbType.AnsiString
                colvarNota.MaxLength = 50
                colvarNota.AutoIncrement = False
                colvarNota.IsNullable = True
                colvarNota.IsPrimaryKey = False
                colvarNota.IsForeignKey = False
                colvarNota.IsReadOnly = False
                tableSchema.Columns.Add(colvarNota)

                Dim colvarNotaDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarNotaDescricao.ColumnName = "NotaDescricao"
                colvarNotaDescricao.DataType = DbType.AnsiString
                ' NotaDescricao is the widest text column at 250 characters; the other text
                ' columns allow 50.
                colvarNotaDescricao.MaxLength = 250
                colvarNotaDescricao.AutoIncrement = False
                colvarNotaDescricao.IsNullable = True
                colvarNotaDescricao.IsPrimaryKey = False
                colvarNotaDescricao.IsForeignKey = False
                colvarNotaDescricao.IsReadOnly = False
                tableSchema.Columns.Add(colvarNotaDescricao)

                Dim colvarNotaPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarNotaPositiva.ColumnName = "NotaPositiva"
                colvarNotaPositiva.DataType = DbType.Boolean
                colvarNotaPositiva.MaxLength = 0
                colvarNotaPositiva.AutoIncrement = False
                colvarNotaPositiva.IsNullable = True
                colvarNotaPositiva.IsPrimaryKey = False
                colvarNotaPositiva.IsForeignKey = False
                colvarNotaPositiva.IsReadOnly = False
                tableSchema.Columns.Add(colvarNotaPositiva)

                ' BaseSchema is what the Schema property returns, so it must be assigned before
                ' anything reads Schema again.
                BaseSchema = tableSchema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("A_LinhaHabilitacaoModulo", tableSchema)
            End If
        End Sub

#End Region

#Region "Shared Query Methods"

        ''' <summary>
        ''' Going through the Schema property makes sure the schema exists before the Query is
        ''' built, even when no instance has been created yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(LinhaHabilitacaoModulo.Schema)
        End Function

#End Region

#Region "Properties"

        ''' <summary>
        ''' Properties look up values by the strings in the Columns structure, so each string must
        ''' equal the ColumnName given in GetTableSchema, for example "PK_LinhaHabilitacaoModulo"
        ''' with uppercase PK.
        ''' </summary>
        <XmlAttribute("Pk_LinhaHabilitacaoModulo")> _
        Public Property Pk_LinhaHabilitacaoModulo() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_LinhaHabilitacaoModulo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_LinhaHabilitacaoModulo, value)
            End Set
        End Property

        <XmlAttribute("Fk_HabilitacoesProfij")> _
        Public Property Fk_HabilitacoesProfij() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_HabilitacoesProfij)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_HabilitacoesProfij, value)
            End Set
        End Property

        <XmlAttribute("Fk_Modulo")> _
        Public Property Fk_Modulo() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Modulo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Modulo, value)
            End Set
        End Property

        <XmlAttribute("Fk_AnoEscolar")> _
        Public Property Fk_AnoEscolar() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_AnoEscolar)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_AnoEscolar, value)
            End Set
        End Property

        <XmlAttribute("Fk_Turma")> _
        Public Property Fk_Turma() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Turma)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Turma, value)
            End Set
        End Property

        <XmlAttribute("TipoComponente")> _
        Public Property TipoComponente() As String
            Get
                Return GetColumnValue(Of String)(Columns.TipoComponente)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TipoComponente, value)
            End Set
        End Property

        <XmlAttribute("Fk_AvaliacaoQuantitativaQualitativa")> _
        Public Property Fk_AvaliacaoQuantitativaQualitativa() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_AvaliacaoQuantitativaQualitativa)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_AvaliacaoQuantitativaQualitativa, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A NULL CreatedOn reads as 1 January 1900 instead of failing the conversion, so a
                ' stored 1900-01-01 and a NULL look the same here; CreatedOnHasValue tells them
                ' apart.
                Dim ret As DateTime
                Dim tempVal As Nullable(Of DateTime)
                tempVal = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not tempVal.HasValue Then
                    ret = New DateTime(1900, 1, 1)
                Else
                    ret = tempVal.Value
                End If
                Return ret
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore keeps this flag out of XML output, so only the CreatedOn value itself is
        ''' serialized as an attribute.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim tempVal As Nullable(Of DateTime)
                tempVal = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                ' Setting False clears the column to NULL. Setting True only fills in 1 January
                ' 1900 when the column is currently NULL, so an existing date is kept. For
                ' example, True on a NULL column makes CreatedOn return 1900-01-01 and
                ' CreatedOnHasValue return True.
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And tempVal Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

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
                ' Follows the same rule as CreatedOn: a NULL ModifiedOn reads as 1 January 1900.
                Dim ret As DateTime
                Dim tempVal As Nullable(Of DateTime)
                tempVal = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not tempVal.HasValue Then
                    ret = New DateTime(1900, 1, 1)
                Else
                    ret = tempVal.Value
                End If
                Return ret
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Follows the same rules as CreatedOnHasValue: False stores NULL, and True fills 1 January
        ''' 1900 only when the column is NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim tempVal As Nullable(Of DateTime)
                tempVal = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And tempVal Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        <XmlAttribute("Nota")> _
        Public Property Nota() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nota)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nota, value)
            End Set
        End Property

        <XmlAttribute("NotaDescricao")> _
        Public Property NotaDescricao() As String
            Get
                Return GetColumnValue(Of String)(Columns.NotaDescricao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NotaDescricao, value)
            End Set
        End Property

        <XmlAttribute("NotaPositiva")> _
        Public Property NotaPositiva() As Boolean
            Get
                ' A NULL NotaPositiva reads as False, so a caller needs NotaPositivaHasValue to
                ' tell a NULL from a stored False.
                Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.NotaPositiva)
                If (temp Is Nothing) Then
                    Return False
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.NotaPositiva, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property NotaPositivaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.NotaPositiva) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim tempVal As Nullable(Of Boolean)
                tempVal = GetColumnValue(Of Nullable(Of Boolean))(Columns.NotaPositiva)
                ' False stores NULL. True on a NULL column stores False, so afterwards HasValue
                ' returns True while NotaPositiva still reads False.
                If Not value Then
                    SetColumnValue(Columns.NotaPositiva, Nothing)
                ElseIf value And tempVal Is Nothing Then
                    SetColumnValue(Columns.NotaPositiva, False)
                End If
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_HabilitacoesProfij As Integer, ByVal varFk_Modulo As Integer, ByVal varFk_AnoEscolar As Integer, ByVal varFk_Turma As Integer, ByVal varTipoComponente As String, ByVal varFk_AvaliacaoQuantitativaQualitativa As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varNota As String, ByVal varNotaDescricao As String, ByVal varNotaPositiva As Boolean)
            ' The parameterless constructor marks the item new, so Save issues an insert, and the
            ' identity key is left for the database to generate.
            Dim item As New LinhaHabilitacaoModulo()

            item.Fk_HabilitacoesProfij = varFk_HabilitacoesProfij

            item.Fk_Modulo = varFk_Modulo

            item.Fk_AnoEscolar = varFk_AnoEscolar

            item.Fk_Turma = varFk_Turma

            item.TipoComponente = varTipoComponente

            item.Fk_AvaliacaoQuantitativaQualitativa = varFk_AvaliacaoQuantitativaQualitativa

            ' The DateTime and Boolean parameters are not nullable, so Insert and Update always
            ' write a value into CreatedOn, ModifiedOn and NotaPositiva and can never leave them
            ' NULL.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.Nota = varNota

            item.NotaDescricao = varNotaDescricao

            item.NotaPositiva = varNotaPositiva

            ' The name passed to Save comes from the web request's user when an HttpContext
            ' exists, and from the thread's current principal otherwise, such as in a service or
            ' test run.
            If (HttpContext.Current IsNot Nothing) Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_LinhaHabilitacaoModulo As Integer, ByVal varFk_HabilitacoesProfij As Integer, ByVal varFk_Modulo As Integer, ByVal varFk_AnoEscolar As Integer, ByVal varFk_Turma As Integer, ByVal varTipoComponente As String, ByVal varFk_AvaliacaoQuantitativaQualitativa As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varNota As String, ByVal varNotaDescricao As String, ByVal varNotaPositiva As Boolean)
            ' The item is built fresh rather than loaded from the database, so every column is
            ' overwritten with the parameters; callers must pass the full current row, not just
            ' the changed fields.
            Dim item As New LinhaHabilitacaoModulo()

            ' The primary key picks which existing row the save will update.
            item.Pk_LinhaHabilitacaoModulo = varPk_LinhaHabilitacaoModulo

            item.Fk_HabilitacoesProfij = varFk_HabilitacoesProfij

            item.Fk_Modulo = varFk_Modulo

            item.Fk_AnoEscolar = varFk_AnoEscolar

            item.Fk_Turma = varFk_Turma

            item.TipoComponente = varTipoComponente

            item.Fk_AvaliacaoQuantitativaQualitativa = varFk_AvaliacaoQuantitativaQualitativa

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.Nota = varNota

            item.NotaDescricao = varNotaDescricao

            item.NotaPositiva = varNotaPositiva

            ' The constructor marked the item new; clearing IsNew makes Save update the row with
            ' this key instead of inserting a new one.
            item.IsNew = False

            ' The user name is chosen the same way as in Insert.
            If (HttpContext.Current IsNot Nothing) Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Index 0 depends on the order in which GetTableSchema adds columns, as do the indices in
        ''' the accessors below.
        ''' </summary>
        Public Shared ReadOnly Property Pk_LinhaHabilitacaoModuloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_HabilitacoesProfijColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ModuloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AnoEscolarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property TipoComponenteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AvaliacaoQuantitativaQualitativaColumn() As TableSchema.TableColumn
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

        Public Shared ReadOnly Property NotaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property NotaDescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        ''' <summary>
        ''' Index 13 is the last of the fourteen columns added in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property NotaPositivaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Holds the database column names as Shared strings, so property code and callers of the
        ''' column-name constructor can use them without an instance.
        ''' </summary>
        Public Structure Columns

            Public x As Integer

            ''' <summary>
            ''' The member names use Pk and Fk, but the strings keep the table's PK and FK casing,
            ''' and the strings are what reach GetColumnValue.
            ''' </summary>
            Public Shared Pk_LinhaHabilitacaoModulo As String = "PK_LinhaHabilitacaoModulo"

            Public Shared Fk_HabilitacoesProfij As String = "FK_HabilitacoesProfij"

            Public Shared Fk_Modulo As String = "FK_Modulo"

            Public Shared Fk_AnoEscolar As String = "FK_AnoEscolar"

            Public Shared Fk_Turma As String = "FK_Turma"

            Public Shared TipoComponente As String = "TipoComponente"

            Public Shared Fk_AvaliacaoQuantitativaQualitativa As String = "FK_AvaliacaoQuantitativaQualitativa"

            Public Shared CreatedOn As String = "CreatedOn"

            Public Shared CreatedBy As String = "CreatedBy"

            Public Shared ModifiedOn As String = "ModifiedOn"

            Public Shared ModifiedBy As String = "ModifiedBy"

            Public Shared Nota As String = "Nota"

            Public Shared NotaDescricao As String = "NotaDescricao"

            Public Shared NotaPositiva As String = "NotaPositiva"

        End Structure

#End Region

    End Class

#End Region

End Namespace
