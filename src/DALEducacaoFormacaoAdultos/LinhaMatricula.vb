' Maps the M_LinhaMatricula table. LinhaMatriculaCollection holds rows and filters them in memory,
' and LinhaMatricula is one row whose properties read and write columns by the names in its
' Columns structure. The schema is built once, registered with the SubSonicProviderEFA provider,
' and its column order fixes the indexes of the positional *Column accessors. Fk_Matricula and
' Fk_ModuloTurma are declared as foreign keys to M_Matricula and M_ModuloTurma, and the Matricula
' and ModuloTurma properties turn those stored keys into fetched records. Insert and Update save
' under the current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALEducacaoFormacaoAdultos
''' <summary>
''' Strongly-typed collection for the LinhaMatricula class.
''' </summary>
<Serializable()> _
Public Class LinhaMatriculaCollection
    Inherits ActiveList(Of LinhaMatricula, LinhaMatriculaCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Removes, in place, every item that fails any Equals condition in wheres, and returns this
    ''' same collection. Conditions with other comparisons are read but never remove anything.
    ''' </summary>
    Public Function Filter() As LinhaMatriculaCollection
        ' Counting down keeps unvisited indexes stable after Remove. Example: items at 0, 1, 2
        ' with Fk_Matricula = 3, where only item 1 fails, gives a visit to 2 (kept), 1 (removed)
        ' and 0 (kept), leaving two items. An empty list gives -1 and no pass.
        Dim i As Integer = Me.Count() - 1

        Do While (i > -1)
            Dim o As LinhaMatricula = Me(i)
            For Each w As Where In wheres
                Dim bDelete As Boolean = False

                ' Each condition is resolved to a property by its column name through reflection,
                ' so the name must equal a property here, such as Fk_ModuloTurma.
                Dim propinfo As System.Reflection.PropertyInfo = o.GetType().GetProperty(w.ColumnName)
                If propinfo.CanRead Then
                    Dim val As Object = propinfo.GetValue(o, Nothing)
                    Select Case w.Comparison
                        Case Comparison.Equals
                            ' Values must match in type as well as value under Object.Equals, so a
                            ' String "3" never equals an Integer 3 and removes the item.
                            If Not Object.Equals(val, w.ParameterValue) Then
                                bDelete = True
                            End If
                    End Select
                End If

                If bDelete Then
                    ' Leaving the condition loop here avoids testing an item that is already
                    ' removed.
                    Me.Remove(o)
                    Exit For
                End If
            Next
            i -= 1
        Loop

        Return Me
    End Function


End Class
''' <summary>
''' This is an ActiveRecord class which wraps the M_LinhaMatricula table.
''' </summary>
<Serializable()> _
Public Class LinhaMatricula
    Inherits ActiveRecord(Of LinhaMatricula)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' SetSQLProps runs first so the schema exists, then defaults are set and the record is marked
    ''' new, so Save inserts it.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults replaces the usual SetDefaults step. When it
    ''' is False, the record starts with no defaults applied.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the existing row whose Pk_LinhaMatricula equals keyID after the schema and defaults
    ''' are in place.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by a named column instead of the key, for example Columns.Fk_Matricula with a
    ''' Matricula key.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema on first access, so CreateQuery and the *Column accessors can be used
    ''' without first creating an instance.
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
        ' The schema is defined and registered with the provider only once, whatever the number of
        ' records created.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("M_LinhaMatricula", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_LinhaMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The database generates this AutoIncrement key, so Insert leaves Pk_LinhaMatricula
            ' unset.
            colvarPk_LinhaMatricula.ColumnName = "Pk_LinhaMatricula"
            colvarPk_LinhaMatricula.DataType = DbType.Int32
            colvarPk_LinhaMatricula.MaxLength = 0
            colvarPk_LinhaMatricula.AutoIncrement = True
            colvarPk_LinhaMatricula.IsNullable = False
            colvarPk_LinhaMatricula.IsPrimaryKey = True
            colvarPk_LinhaMatricula.IsForeignKey = False
            colvarPk_LinhaMatricula.IsReadOnly = False
            schema.Columns.Add(colvarPk_LinhaMatricula)

            Dim colvarFk_Matricula As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' IsForeignKey True together with ForeignKeyTableName records the link to M_Matricula
            ' in the schema, and the Matricula property below reads through it by key.
            colvarFk_Matricula.ColumnName = "Fk_Matricula"
            colvarFk_Matricula.DataType = DbType.Int32
            colvarFk_Matricula.MaxLength = 0
            colvarFk_Matricula.AutoIncrement = False
            colvarFk_Matricula.IsNullable = False
            colvarFk_Matricula.IsPrimaryKey = False
            colvarFk_Matricula.IsForeignKey = True
            colvarFk_Matricula.IsReadOnly = False
            colvarFk_Matricula.ForeignKeyTableName = "M_Matricula"
            schema.Columns.Add(colvarFk_Matricula)

            Dim colvarFk_ModuloTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Like Fk_Matricula, this is a required integer linked to M_ModuloTurma and backs the
            ' ModuloTurma property.
            colvarFk_ModuloTurma.ColumnName = "Fk_ModuloTurma"
            colvarFk_ModuloTurma.DataType = DbType.Int32
            colvarFk_ModuloTurma.MaxLength = 0
            colvarFk_ModuloTurma.AutoIncrement = False
            colvarFk_ModuloTurma.IsNullable = False
            colvarFk_ModuloTurma.IsPrimaryKey = False
            colvarFk_ModuloTurma.IsForeignKey = True
            colvarFk_ModuloTurma.IsReadOnly = False
            colvarFk_ModuloTurma.ForeignKeyTableName = "M_ModuloTurma"
            schema.Columns.Add(colvarFk_ModuloTurma)

            Dim colvarCertificacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCertificacao.ColumnName = "Certificacao"
            colvarCertificacao.DataType = DbType.Boolean
            colvarCertificacao.MaxLength = 0
            colvarCertificacao.AutoIncrement = False
            colvarCertificacao.IsNullable = True
            colvarCertificacao.IsPrimaryKey = False
            colvarCertificacao.IsForeignKey = False
            colvarCertificacao.IsReadOnly = False
            schema.Columns.Add(colvarCertificacao)

            Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarData.ColumnName = "Data"
            ' Data is stored as text of at most 50 characters, and nothing in this class parses or
            ' checks its format.
            colvarData.DataType = DbType.AnsiString
            colvarData.MaxLength = 50
            colvarData.AutoIncrement = False
            colvarData.IsNullable = True
            colvarData.IsPrimaryKey = False
            colvarData.IsForeignKey = False
            colvarData.IsReadOnly = False
            schema.Columns.Add(colvarData)

            Dim colvarAvaliacaoDescritiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAvaliacaoDescritiva.ColumnName = "AvaliacaoDescritiva"
            colvarAvaliacaoDescritiva.DataType = DbType.AnsiString
            ' AvaliacaoDescritiva allows up to 500 characters and may be NULL, and its property
            ' returns the stored String as is.
            colvarAvaliacaoDescritiva.MaxLength = 500
            colvarAvaliacaoDescritiva.AutoIncrement = False
            colvarAvaliacaoDescritiva.IsNullable = True
            colvarAvaliacaoDescritiva.IsPrimaryKey = False
            colvarAvaliacaoDescritiva.IsForeignKey = False
            colvarAvaliacaoDescritiva.IsReadOnly = False
            schema.Columns.Add(colvarAvaliacaoDescritiva)

            Dim colvarHabilitacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarHabilitacao.ColumnName = "Habilitacao"
            colvarHabilitacao.DataType = DbType.Boolean
            colvarHabilitacao.MaxLength = 0
            colvarHabilitacao.AutoIncrement = False
            colvarHabilitacao.IsNullable = True
            colvarHabilitacao.IsPrimaryKey = False
            colvarHabilitacao.IsForeignKey = False
            colvarHabilitacao.IsReadOnly = False
            schema.Columns.Add(colvarHabilitacao)


            ' Every positional *Column accessor reads from BaseSchema, so the add order above
            ' decides their indexes.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEFA").AddSchema("M_LinhaMatricula", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a new Query bound to this table, building the schema first if no record has been
    ''' created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function


#End Region

#Region "Props"

    <XmlAttribute("Pk_LinhaMatricula")> _
    Public Property Pk_LinhaMatricula() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_LinhaMatricula)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_LinhaMatricula, value)
        End Set
    End Property

    <XmlAttribute("Fk_Matricula")> _
    Public Property Fk_Matricula() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Matricula)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Matricula, value)
        End Set
    End Property

    <XmlAttribute("Fk_ModuloTurma")> _
    Public Property Fk_ModuloTurma() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_ModuloTurma)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ModuloTurma, value)
        End Set
    End Property

    <XmlAttribute("Certificacao")> _
    Public Property Certificacao() As Boolean
        Get
            ' A NULL Certificacao reads as False, so CertificacaoHasValue is needed to tell NULL
            ' apart from a stored False.
            Dim tempVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Certificacao)
            If Not tempVal.HasValue Then
                Return False
            Else
                Return tempVal.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Certificacao, value)
        End Set
    End Property
    ''' <summary>
    ''' Marked XmlIgnore so only Certificacao itself is written as an XML attribute.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CertificacaoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.Certificacao) IsNot Nothing, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True writes False only when the column is NULL, so an existing
            ' True survives. Example: Certificacao True with HasValue set True keeps True.
            Dim tempVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Certificacao)
            If Not value Then
                SetColumnValue(Columns.Certificacao, Nothing)
            Else
                If value And tempVal Is Nothing Then
                    SetColumnValue(Columns.Certificacao, False)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Data")> _
    Public Property Data() As String
        Get
            Return GetColumnValue(Of String)(Columns.Data)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property

    <XmlAttribute("AvaliacaoDescritiva")> _
    Public Property AvaliacaoDescritiva() As String
        Get
            Return GetColumnValue(Of String)(Columns.AvaliacaoDescritiva)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AvaliacaoDescritiva, value)
        End Set
    End Property

    <XmlAttribute("Habilitacao")> _
    Public Property Habilitacao() As Boolean
        Get
            ' Treats NULL as False exactly as Certificacao does, and HabilitacaoHasValue
            ' distinguishes the two.
            Dim tempVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Habilitacao)
            If Not tempVal.HasValue Then
                Return False
            Else
                Return tempVal.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Habilitacao, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property HabilitacaoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.Habilitacao) IsNot Nothing, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as CertificacaoHasValue: clear to NULL on False, fill NULL with False on
            ' True, and leave stored values alone.
            Dim tempVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Habilitacao)
            If Not value Then
                SetColumnValue(Columns.Habilitacao, Nothing)
            Else
                If value And tempVal Is Nothing Then
                    SetColumnValue(Columns.Habilitacao, False)
                End If
            End If
        End Set
    End Property

#End Region

#Region "ForeignKey Properties"

    Public Property Matricula() As Matricula
        Get
            ' Calls Matricula.FetchByID with the stored key on every read, so nothing is cached in
            ' this record and each access fetches again.
            Return Matricula.FetchByID(Fk_Matricula)
        End Get
        Set(ByVal value As Matricula)
            ' Only the related record's Pk_Matricula is stored. Fk_Matricula changes, and later
            ' reads of Matricula fetch by that new key.
            SetColumnValue("Fk_Matricula", value.Pk_Matricula)
        End Set
    End Property

    Public Property ModuloTurma() As ModuloTurma
        Get
            ' Fetches by Fk_ModuloTurma on each read, with no caching in this record.
            Return ModuloTurma.FetchByID(Fk_ModuloTurma)
        End Get
        Set(ByVal value As ModuloTurma)
            ' Copies only Pk_ModuloTurma into Fk_ModuloTurma, and the related object itself is not
            ' kept.
            SetColumnValue("Fk_ModuloTurma", value.Pk_ModuloTurma)
        End Set
    End Property

#End Region

#Region "Methods"
'No ManyToMany tables defined (0)


#End Region

    ''' <summary>
    ''' Builds and saves a new row in one call. Certificacao and Habilitacao are passed as plain
    ''' Booleans, so this shortcut always stores a value in them and cannot write NULL.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Matricula As Integer, ByVal varFk_ModuloTurma As Integer, ByVal varCertificacao As Boolean, ByVal varData As String, ByVal varAvaliacaoDescritiva As String, ByVal varHabilitacao As Boolean)
        Dim item As New LinhaMatricula()

        item.Fk_Matricula = varFk_Matricula
        item.Fk_ModuloTurma = varFk_ModuloTurma
        item.Certificacao = varCertificacao
        item.Data = varData
        item.AvaliacaoDescritiva = varAvaliacaoDescritiva
        item.Habilitacao = varHabilitacao

        ' The user name for the save comes from the current web request when there is one,
        ' otherwise from the thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the row identified by varPk_LinhaMatricula without reading it first, so every
    ''' column value comes from these arguments.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_LinhaMatricula As Integer, ByVal varFk_Matricula As Integer, ByVal varFk_ModuloTurma As Integer, ByVal varCertificacao As Boolean, ByVal varData As String, ByVal varAvaliacaoDescritiva As String, ByVal varHabilitacao As Boolean)
        Dim item As New LinhaMatricula()

        item.Pk_LinhaMatricula = varPk_LinhaMatricula
        item.Fk_Matricula = varFk_Matricula
        item.Fk_ModuloTurma = varFk_ModuloTurma
        item.Certificacao = varCertificacao
        item.Data = varData
        item.AvaliacaoDescritiva = varAvaliacaoDescritiva
        item.Habilitacao = varHabilitacao

        ' Setting IsNew False makes Save update the row with the given key instead of inserting.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


#Region "Columns Struct"
    ''' <summary>
    ''' These accessors index Schema.Columns from 0 to 6 in GetTableSchema's add order, so changing
    ''' that order changes which column each returns.
    ''' </summary>
    Public Shared ReadOnly Property Pk_LinhaMatriculaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ModuloTurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property CertificacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property AvaliacaoDescritivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property HabilitacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names that the properties pass to GetColumnValue and SetColumnValue, so
    ''' they must match the names in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Present only because a VB Structure needs at least one instance member.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_LinhaMatricula As String = "Pk_LinhaMatricula"
        Public Shared Fk_Matricula As String = "Fk_Matricula"
        Public Shared Fk_ModuloTurma As String = "Fk_ModuloTurma"
        Public Shared Certificacao As String = "Certificacao"
        Public Shared Data As String = "Data"
        Public Shared AvaliacaoDescritiva As String = "AvaliacaoDescritiva"
        Public Shared Habilitacao As String = "Habilitacao"

    End Structure

#End Region
End Class

End Namespace
