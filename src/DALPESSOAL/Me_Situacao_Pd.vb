' Maps the dbo.ME_Situacao_PD table to an ActiveRecord class with an integer identity key and
' three nullable ANSI string columns, together with an ActiveList collection. The collection adds
' Filter, which narrows items already in memory using its where clauses. Filter matches each
' clause's column name to a property by reflection and removes any item whose value differs. On
' the record side, SetSQLProps must run before defaults or loading: it builds the schema once,
' stores it as BaseSchema and registers it with the SubSonicProviderGalmelioPessoal provider. The
' shared Insert and Update helpers build a fresh record from arguments and save it.
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlFragment
Imports System.Collections.Generic
Imports System.Xml.Serialization


Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the Me_Situacao_Pd class.
''' </summary>
<Serializable()> _
Public Class Me_Situacao_PdCollection
    Inherits ActiveList(Of Me_Situacao_Pd, Me_Situacao_PdCollection)

    ''' <summary>
    ''' Works only on the items already loaded, without a database query, and removes entries from
    ''' this same collection rather than from a copy.
    ''' </summary>
    Public Function Filter() As Me_Situacao_PdCollection
        ' Walking from the last index down means removing item i leaves the indices still to be
        ' visited (i-1 down to 0) unchanged.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Me_Situacao_Pd = Me(i)

            ' An item is dropped as soon as one clause fails, so the clauses combine as AND.
            For Each whereClause As Where In Me.wheres
                Dim shouldRemove As Boolean = False
                ' The clause's ColumnName is looked up as a property name, ignoring case. It
                ' may be spelled like the property (Pk_SituacaoPD) or like the column
                ' (PK_SituacaoPD).
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                ' Only readable properties are compared. A clause naming a write-only property
                ' never causes a removal.
                If pi.CanRead Then
                    Dim propertyValue As Object = pi.GetValue(item, Nothing)

                    ' Only Equals is evaluated. A clause with any other comparison keeps every
                    ' item.
                    Select Case whereClause.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares type as well as value. An Integer 3 matches
                            ' Pk_SituacaoPD = 3, but a String "3" or a Long 3 does not, and
                            ' Nothing matches only a null string property.
                            If Not Object.Equals(propertyValue, whereClause.ParameterValue) Then
                                shouldRemove = True
                            End If
                    End Select
                End If

                If shouldRemove Then
                    Me.Remove(item)
                    ' The item is already gone, so checking its remaining clauses is skipped and
                    ' the outer loop moves on to index i-1.
                    Exit For
                End If
            Next
        Next

        ' Returns the same instance, now shortened, so the call can be chained.
        Return Me
    End Function

End Class
''' <summary>
''' This is an ActiveRecord class which wraps the ME_Situacao_PD table.
''' </summary>
<Serializable()> _
Public Class Me_Situacao_Pd
    Inherits ActiveRecord(Of Me_Situacao_Pd)
  #Region ".ctors and Default Settings"

    ''' <summary>
    ''' The schema must exist before SetDefaults applies defaults. MarkNew then marks the record for
    ''' insertion on Save.
    ''' </summary>
    Public Sub New()

        SetSQLProps()
        InitSetDefaults()
        MarkNew()

    End Sub
    ''' <summary>
    ''' If useDatabaseDefaults is false, no default values will be applied to the
    ''' object. If it is true, any default values defined in the database schema 
    ''' will be loaded into the object.
    ''' </summary>
    ''' <"useDatabaseDefaults">when false, no default values will be applied to the object.</"useDatabaseDefaults">
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' SetDefaults is skipped on this path. ForceDefaults runs only when asked, and MarkNew
        ' still makes Save insert.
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
    ''' Loads by primary key; for example, New Me_Situacao_Pd(2) reads the row with PK_SituacaoPD =
    ''' 2.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)

        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)

    End Sub

    ''' <summary>
    ''' columnName is a database column name from Columns, such as "CodSitD".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)

        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)

    End Sub

    ''' <summary>
    ''' This is the first call in every constructor and in Schema. The build itself happens at most
    ''' once because of the guard in GetTableSchema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()

        GetTableSchema()

    End Sub

#End Region

#Region "Schema and Query Accessor"

    Public Shared Function CreateQuery() As Query

        Return New Query(Schema)

    End Function
    ''' <summary>
    ''' Builds the schema on demand, so the shared column accessors and CreateQuery work before any
    ''' record exists.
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

        ' Without this guard, each construction would rebuild the table description and register
        ' it with the provider again.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("ME_Situacao_PD", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_SituacaoPD As New TableSchema.TableColumn(schema)
            ' Columns are added as PK_SituacaoPD, Situacao, CodSitD, CodSitND, and that order
            ' fixes the indices 0 to 3 used by the typed column accessors.
            colvarPk_SituacaoPD.ColumnName = "PK_SituacaoPD"
            colvarPk_SituacaoPD.DataType = DbType.Int32
            colvarPk_SituacaoPD.MaxLength = 0
            ' The identity key is assigned by the database, which is why Insert takes no key
            ' argument.
            colvarPk_SituacaoPD.AutoIncrement = True
            colvarPk_SituacaoPD.IsNullable = False
            colvarPk_SituacaoPD.IsPrimaryKey = True
            colvarPk_SituacaoPD.IsForeignKey = False
            colvarPk_SituacaoPD.IsReadOnly = False
            schema.Columns.Add(colvarPk_SituacaoPD)

            Dim colvarSituacao As New TableSchema.TableColumn(schema)
            colvarSituacao.ColumnName = "Situacao"
            colvarSituacao.DataType = DbType.AnsiString
            colvarSituacao.MaxLength = 255
            colvarSituacao.AutoIncrement = False
            colvarSituacao.IsNullable = True
            colvarSituacao.IsPrimaryKey = False
            colvarSituacao.IsForeignKey = False
            colvarSituacao.IsReadOnly = False
            schema.Columns.Add(colvarSituacao)

            Dim colvarCodSitD As New TableSchema.TableColumn(schema)
            colvarCodSitD.ColumnName = "CodSitD"
            colvarCodSitD.DataType = DbType.AnsiString
            colvarCodSitD.MaxLength = 50
            colvarCodSitD.AutoIncrement = False
            colvarCodSitD.IsNullable = True
            colvarCodSitD.IsPrimaryKey = False
            colvarCodSitD.IsForeignKey = False
            colvarCodSitD.IsReadOnly = False
            schema.Columns.Add(colvarCodSitD)

            Dim colvarCodSitND As New TableSchema.TableColumn(schema)
            colvarCodSitND.ColumnName = "CodSitND"
            colvarCodSitND.DataType = DbType.AnsiString
            colvarCodSitND.MaxLength = 50
            colvarCodSitND.AutoIncrement = False
            colvarCodSitND.IsNullable = True
            colvarCodSitND.IsPrimaryKey = False
            colvarCodSitND.IsForeignKey = False
            colvarCodSitND.IsReadOnly = False
            schema.Columns.Add(colvarCodSitND)

            ' Once BaseSchema is set, Schema stops calling SetSQLProps. The provider keeps the
            ' same object under the name ME_Situacao_PD for later queries.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("ME_Situacao_PD", schema)
        End If

    End Sub

#End Region

#Region "Props"
    ''' <summary>
    ''' The property names match the column names apart from case, for example Pk_SituacaoPD and
    ''' PK_SituacaoPD, which is what lets Filter's case-insensitive lookup accept either spelling.
    ''' </summary>
    <XmlAttribute("Pk_SituacaoPD")> _
    Public Property Pk_SituacaoPD() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_SituacaoPD)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_SituacaoPD, value)
        End Set
    End Property

    <XmlAttribute("Situacao")> _
    Public Property Situacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Situacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Situacao, value)
        End Set
    End Property

    <XmlAttribute("CodSitD")> _
    Public Property CodSitD() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodSitD)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodSitD, value)
        End Set
    End Property

    <XmlAttribute("CodSitND")> _
    Public Property CodSitND() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodSitND)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodSitND, value)
        End Set
    End Property

#End Region

#Region "ForeignKey Properties"


#End Region

#Region "Methods"

#Region "Insert, Update"

    ''' <summary>
    ''' Saves a new row under the current user's name. That name is taken from the web request when
    ''' one exists, and otherwise from the thread's principal.
    ''' </summary>
    Public Shared Sub Insert(ByVal varSituacao As String, ByVal varCodSitD As String, ByVal varCodSitND As String)
        Dim item As New Me_Situacao_Pd()

        item.Situacao = varSituacao
        item.CodSitD = varCodSitD
        item.CodSitND = varCodSitND

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds the record from the arguments alone, without reading the stored row, so each column
    ''' ends up with the value passed here.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_SituacaoPD As Integer, ByVal varSituacao As String, ByVal varCodSitD As String, ByVal varCodSitND As String)
        Dim item As New Me_Situacao_Pd()

        item.Pk_SituacaoPD = varPk_SituacaoPD
        item.Situacao = varSituacao
        item.CodSitD = varCodSitD
        item.CodSitND = varCodSitND

        ' Clearing the IsNew flag that MarkNew set makes Save write to the existing row with this
        ' key instead of inserting one.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_SituacaoPDColumn() As TableSchema.TableColumn
        Get
            ' Indices follow the add order in GetTableSchema; for example, index 2 is CodSitD.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property SituacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property CodSitDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property CodSitNDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Structure Columns
        ''' <summary>
        ''' x exists only because a Visual Basic structure must declare at least one instance
        ''' member.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' Each string must match a ColumnName in GetTableSchema, because the properties read and
        ''' write values by these names.
        ''' </summary>
        Public Shared Pk_SituacaoPD As String = "PK_SituacaoPD"
        Public Shared Situacao As String = "Situacao"
        Public Shared CodSitD As String = "CodSitD"
        Public Shared CodSitND As String = "CodSitND"
    End Structure

#End Region

End Class
End Namespace
