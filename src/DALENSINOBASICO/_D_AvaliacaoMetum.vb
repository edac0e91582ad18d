' Maps the D_AvaliacaoMeta table to objects through SubSonic and gives a list type that can filter
' loaded rows in memory. AvaliacaoMetum builds its table schema once, on first use, and registers
' it with the "SubSonicProviderEnsinoBasico" provider; every constructor, query and typed column
' accessor reaches that schema through SetSQLProps or Schema. Each property reads and writes a
' column value by the name held in the Columns structure, and nullable columns get a companion
' HasValue flag. The shared Insert and Update helpers fill a fresh record and save it under the
' current web or thread user name. AvaliacaoMetumCollection.Filter removes items that fail the
' inherited where clauses.
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Linq
Imports System.Reflection
Imports System.Xml.Serialization


Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Strongly-typed collection for the AvaliacaoMetum class.
''' </summary>
<Serializable()> _
Public Class AvaliacaoMetumCollection
    Inherits ActiveList(Of AvaliacaoMetum, AvaliacaoMetumCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>AvaliacaoMetumCollection</returns>
    Function Filter() As AvaliacaoMetumCollection
        ' Walks from the last index down to 0 so that removing the current item never shifts an
        ' item not yet visited. With three items, removing index 2 leaves indices 0 and 1
        ' unchanged for the next passes.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As AvaliacaoMetum = Me(i)
            ' Clauses are combined as AND: an item is kept only if it passes every clause, and the
            ' first failing clause removes it.
            For Each whereClause As Where In wheres
                ' Reset for each clause, so a pass on one clause cannot hide a failure found on an
                ' earlier one.
                Dim shouldRemove As Boolean = False
                ' ColumnName has to match a public property name apart from case, since
                ' GetProperty is called with BindingFlags.IgnoreCase.
                Dim pi As PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                ' When the matched property cannot be read, this clause is skipped and cannot
                ' cause a removal.
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Only Comparison.Equals is evaluated. A clause with any other comparison
                    ' falls through the Select Case and never removes an item.
                    Select Case whereClause.Comparison
                        Case Comparison.Equals
                            ' Object.Equals is true when both sides are Nothing and otherwise uses
                            ' the boxed value's own Equals. Type therefore matters: a property
                            ' value of Integer 5 does not equal a parameter of Long 5, so that
                            ' item would be removed.
                            If Not Object.Equals(val, whereClause.ParameterValue) Then
                                shouldRemove = True
                            End If
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    ' Leaves the clause loop once the item is gone, so later clauses are not
                    ' tested against an item that is no longer in the list.
                    Exit For
                End If
            Next
        Next
        ' Returns the same instance after changing it in place. No copy is made, so the caller's
        ' original list loses the removed items.
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the D_AvaliacaoMeta table.
''' </summary>
<Serializable()> _
Public Class AvaliacaoMetum
    Inherits ActiveRecord(Of AvaliacaoMetum)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Used for a new row. The schema is loaded first, then SetDefaults applies the defaults, and
    ''' MarkNew makes a later Save insert instead of update.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults is used in place of SetDefaults. When it is
    ''' False, no default step runs at all, so every column starts unset.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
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
    ''' Defaults are applied before LoadByKey, so values read for the key replace them.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName should be one of the names in the Columns structure, for example
    ''' Columns.AnoLectivo, so that it matches a column in the schema.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this before touching column values, because GetColumnValue and
    ''' SetColumnValue need the schema to be in place.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub


#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema lazily, so shared members such as CreateQuery and the typed column
    ''' accessors work before any instance has been created.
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
    ''' The IsSchemaInitialized guard makes the build run only once. Later calls return without
    ''' rebuilding or registering the schema again.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("D_AvaliacaoMeta", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPk_AvaliacaoMeta As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPk_AvaliacaoMeta.ColumnName = "PK_AvaliacaoMeta"
            colvarPk_AvaliacaoMeta.DataType = DbType.Int32
            colvarPk_AvaliacaoMeta.MaxLength = 0
            ' The key is AutoIncrement, so the database assigns it on insert. That is why the
            ' Insert helper never sets Pk_AvaliacaoMeta.
            colvarPk_AvaliacaoMeta.AutoIncrement = True
            colvarPk_AvaliacaoMeta.IsNullable = False
            colvarPk_AvaliacaoMeta.IsPrimaryKey = True
            colvarPk_AvaliacaoMeta.IsForeignKey = False
            colvarPk_AvaliacaoMeta.IsReadOnly = False
            schemaTable.Columns.Add(colvarPk_AvaliacaoMeta)

            ' Column order matters from this point on. The position of each Add must match the
            ' index used by its typed column accessor further down.
            Dim colvarAbreviatura As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAbreviatura.ColumnName = "Abreviatura"
            colvarAbreviatura.DataType = DbType.Int32
            colvarAbreviatura.MaxLength = 0
            colvarAbreviatura.AutoIncrement = False
            colvarAbreviatura.IsNullable = True
            colvarAbreviatura.IsPrimaryKey = False
            colvarAbreviatura.IsForeignKey = False
            colvarAbreviatura.IsReadOnly = False
            schemaTable.Columns.Add(colvarAbreviatura)

            Dim colvarDesignacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDesignacao.ColumnName = "Designacao"
            ' AnsiString with MaxLength 255, so Designacao holds a non-Unicode string of at most
            ' 255 characters.
            colvarDesignacao.DataType = DbType.AnsiString
            colvarDesignacao.MaxLength = 255
            colvarDesignacao.AutoIncrement = False
            colvarDesignacao.IsNullable = True
            colvarDesignacao.IsPrimaryKey = False
            colvarDesignacao.IsForeignKey = False
            colvarDesignacao.IsReadOnly = False
            schemaTable.Columns.Add(colvarDesignacao)

            Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValor.ColumnName = "Valor"
            colvarValor.DataType = DbType.Int32
            colvarValor.MaxLength = 0
            colvarValor.AutoIncrement = False
            colvarValor.IsNullable = True
            colvarValor.IsPrimaryKey = False
            colvarValor.IsForeignKey = False
            colvarValor.IsReadOnly = False
            schemaTable.Columns.Add(colvarValor)

            Dim colvarOrdem As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarOrdem.ColumnName = "Ordem"
            colvarOrdem.DataType = DbType.Int32
            colvarOrdem.MaxLength = 0
            colvarOrdem.AutoIncrement = False
            colvarOrdem.IsNullable = True
            colvarOrdem.IsPrimaryKey = False
            colvarOrdem.IsForeignKey = False
            colvarOrdem.IsReadOnly = False
            schemaTable.Columns.Add(colvarOrdem)

            Dim colvarPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPositiva.ColumnName = "Positiva"
            colvarPositiva.DataType = DbType.Boolean
            colvarPositiva.MaxLength = 0
            colvarPositiva.AutoIncrement = False
            colvarPositiva.IsNullable = True
            colvarPositiva.IsPrimaryKey = False
            colvarPositiva.IsForeignKey = False
            colvarPositiva.IsReadOnly = False
            schemaTable.Columns.Add(colvarPositiva)

            Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = True
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False
            schemaTable.Columns.Add(colvarAnoLectivo)

            Dim colvarFk_NivelEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_NivelEnsino.ColumnName = "FK_NivelEnsino"
            colvarFk_NivelEnsino.DataType = DbType.Int32
            colvarFk_NivelEnsino.MaxLength = 0
            colvarFk_NivelEnsino.AutoIncrement = False
            colvarFk_NivelEnsino.IsNullable = True
            colvarFk_NivelEnsino.IsPrimaryKey = False
            colvarFk_NivelEnsino.IsForeignKey = False
            colvarFk_NivelEnsino.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_NivelEnsino)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' CreatedBy and ModifiedBy share the same limit of 50 non-Unicode characters.
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            ' BaseSchema is set before registration, so Schema returns this table from here on.
            BaseSchema = schemaTable
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_AvaliacaoMeta", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Reading Schema here triggers the schema build if it has not yet happened.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    <XmlAttribute("Pk_AvaliacaoMeta")> _
    Public Property Pk_AvaliacaoMeta As Integer
        Get
            ' The key column is not nullable, so it is read straight as Integer with no fallback.
            Return GetColumnValue(Of Integer)(Columns.Pk_AvaliacaoMeta)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_AvaliacaoMeta, value)
        End Set
    End Property

    <XmlAttribute("Abreviatura")> _
    Public Property Abreviatura As Integer
        Get
            ' A NULL column is returned as 0, so 0 and NULL look the same here; use
            ' AbreviaturaHasValue to tell them apart. For a NULL column, Abreviatura gives 0 and
            ' AbreviaturaHasValue gives False.
            Return If(GetColumnValue(Of Integer?)(Columns.Abreviatura), 0)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Abreviatura, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property AbreviaturaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Abreviatura) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            ' Setting False stores Nothing, which makes the column NULL. Setting True fills in 0
            ' only when the column is currently NULL, so an existing value survives.
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Abreviatura)
            If Not value Then
                SetColumnValue(Columns.Abreviatura, Nothing)
            ElseIf value And Not val.HasValue Then
                'Check to see if a backing value is in place.
                SetColumnValue(Columns.Abreviatura, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Designacao")> _
    Public Property Designacao As String
        Get
            ' String columns have no HasValue companion; a NULL column comes back as Nothing.
            Return GetColumnValue(Of String)(Columns.Designacao)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Designacao, value)
        End Set
    End Property

    <XmlAttribute("Valor")> _
    Public Property Valor As Integer
        Get
            ' Same rule as Abreviatura: a NULL Valor is returned as 0.
            Return If(GetColumnValue(Of Integer?)(Columns.Valor), 0)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Valor, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ValorHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Valor) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            ' Example: if Valor holds 7, setting ValorHasValue to True changes nothing, while
            ' setting it to False clears the 7 to NULL.
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Valor)
            If Not value Then
                SetColumnValue(Columns.Valor, Nothing)
            ElseIf value And Not val.HasValue Then
                'Check to see if a backing value is in place.
                SetColumnValue(Columns.Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Ordem")> _
    Public Property Ordem As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Ordem), 0)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Ordem, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property OrdemHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Ordem) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Ordem)
            If Not value Then
                SetColumnValue(Columns.Ordem, Nothing)
            ElseIf value And Not val.HasValue Then
                'Check to see if a backing value is in place.
                SetColumnValue(Columns.Ordem, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Positiva")> _
    Public Property Positiva As Boolean
        Get
            ' A NULL Positiva is returned as False, which cannot be told apart from a stored False
            ' without PositivaHasValue.
            Return If(GetColumnValue(Of Boolean?)(Columns.Positiva), False)
        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.Positiva, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property PositivaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Boolean?)(Columns.Positiva) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            ' Setting True on a NULL Positiva stores False. Setting False clears the column to
            ' NULL, whatever it held before.
            Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.Positiva)
            If Not value Then
                SetColumnValue(Columns.Positiva, Nothing)
            ElseIf value And Not val.HasValue Then
                'Check to see if a backing value is in place.
                SetColumnValue(Columns.Positiva, False)
            End If
        End Set
    End Property

    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo As Integer
        Get
            ' A NULL AnoLectivo is returned as 0.
            Return If(GetColumnValue(Of Integer?)(Columns.AnoLectivo), 0)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property AnoLectivoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.AnoLectivo) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
            If Not value Then
                SetColumnValue(Columns.AnoLectivo, Nothing)
            ElseIf value And Not val.HasValue Then
                'Check to see if a backing value is in place.
                SetColumnValue(Columns.AnoLectivo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_NivelEnsino")> _
    Public Property Fk_NivelEnsino As Integer
        Get
            ' A NULL Fk_NivelEnsino is returned as 0. The schema does not mark this column as a
            ' foreign key.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino), 0)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_NivelEnsino, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_NivelEnsinoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino)
            If Not value Then
                SetColumnValue(Columns.Fk_NivelEnsino, Nothing)
            ElseIf value And Not val.HasValue Then
                'Check to see if a backing value is in place.
                SetColumnValue(Columns.Fk_NivelEnsino, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As Date
        Get
            ' A NULL CreatedOn is returned as a fixed fallback date instead of Nothing, so callers
            ' should check CreatedOnHasValue before trusting the value.
            Return If(GetColumnValue(Of Date?)(Columns.CreatedOn), New Date(1900, 1, 1))
        End Get
        Set(value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            ' Setting True on a NULL CreatedOn stores the same fallback date that the getter
            ' returns.
            Dim val As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not val.HasValue Then
                'Check to see if a backing value is in place.
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As Date
        Get
            ' ModifiedOn follows the same fallback-date rule as CreatedOn.
            Return If(GetColumnValue(Of Date?)(Columns.ModifiedOn), New Date(1900, 1, 1))
        End Get
        Set(value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing, False, True)
        End Get
        Set(value As Boolean)
            Dim val As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not val.HasValue Then
                'Check to see if a backing value is in place.
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Helpers"
    Public Shared Sub Insert(varAbreviatura As Integer, varDesignacao As String, varValor As Integer, varOrdem As Integer, varPositiva As Boolean, varAnoLectivo As Integer, varFk_NivelEnsino As Integer, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String)
        ' The default constructor applies the defaults and marks the record new, so the Save below
        ' inserts a row.
        Dim item As New AvaliacaoMetum()

        ' Every non-key column is assigned from a non-nullable parameter. Integer, Boolean and
        ' Date columns therefore cannot be saved as NULL through this helper; only the string
        ' columns can, by passing Nothing.
        item.Abreviatura = varAbreviatura
        item.Designacao = varDesignacao
        item.Valor = varValor
        item.Ordem = varOrdem
        item.Positiva = varPositiva
        item.AnoLectivo = varAnoLectivo
        item.Fk_NivelEnsino = varFk_NivelEnsino
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' Inside a web request the name of the request's user is passed to Save. Otherwise the
        ' name comes from the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    Public Shared Sub Update(varPk_AvaliacaoMeta As Integer, varAbreviatura As Integer, varDesignacao As String, varValor As Integer, varOrdem As Integer, varPositiva As Boolean, varAnoLectivo As Integer, varFk_NivelEnsino As Integer, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String)
        ' The record is built from the arguments alone and not loaded from the database. Every
        ' column, CreatedOn and CreatedBy included, is overwritten with what the caller passes.
        Dim item As New AvaliacaoMetum()

        item.Pk_AvaliacaoMeta = varPk_AvaliacaoMeta
        item.Abreviatura = varAbreviatura
        item.Designacao = varDesignacao
        item.Valor = varValor
        item.Ordem = varOrdem
        item.Positiva = varPositiva
        item.AnoLectivo = varAnoLectivo
        item.Fk_NivelEnsino = varFk_NivelEnsino
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew makes Save treat the record as an existing row identified by
        ' varPk_AvaliacaoMeta instead of inserting a new one.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each accessor returns a column by position, so these indices must follow the Add order in
    ''' GetTableSchema. For example, Columns(5) is Positiva because it is the sixth column added.
    ''' </summary>
    Public Shared ReadOnly Property Pk_AvaliacaoMetaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property AbreviaturaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property PositivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_NivelEnsinoColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names that the properties pass to GetColumnValue and SetColumnValue. Each
    ''' string must equal the ColumnName set in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        ''' <summary>
        ''' The field name differs from the column name only in case, as does Fk_NivelEnsino; the
        ''' string value, not the field name, is what must match the schema.
        ''' </summary>
        Public Shared Pk_AvaliacaoMeta As String = "PK_AvaliacaoMeta"
        Public Shared Abreviatura As String = "Abreviatura"
        Public Shared Designacao As String = "Designacao"
        Public Shared Valor As String = "Valor"
        Public Shared Ordem As String = "Ordem"
        Public Shared Positiva As String = "Positiva"
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared Fk_NivelEnsino As String = "FK_NivelEnsino"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure

#End Region
End Class
End Namespace
