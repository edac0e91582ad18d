' Maps the dbo.ME_FormacaoAcademica table to a SubSonic active record, Me_FormacaoAcademica,
' alongside Me_FormacaoAcademicaCollection, a typed list that can filter its loaded items.
' Constructors build the shared two-column-plus-key schema once, then either mark the record new
' or load one row. The typed properties go through the base column store by the names in Columns.
' Filter removes items whose property values do not equal the inherited where conditions. Insert
' and Update fill a new instance and save it under the active user's name.
Option Strict On
Option Explicit On
Imports System
Imports SubSonic
Imports SubSonic.Query
Imports System.Data
Imports System.Data.Common
Imports System.Collections.Generic
Imports System.Reflection
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the Me_FormacaoAcademica class.
''' </summary>
<Serializable()> _
Public Class Me_FormacaoAcademicaCollection
    Inherits ActiveList(Of Me_FormacaoAcademica, Me_FormacaoAcademicaCollection)
    Public Sub New()

    End Sub


     ''' <summary>
     ''' Filters in memory and in place, returning the same collection; items are kept only if they
     ''' equal every Equals condition in wheres.
     ''' </summary>
     Public Function Filter() As Me_FormacaoAcademicaCollection
            ' Iterating from the last index down lets Me.Remove run without skipping the next
            ' item.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Me_FormacaoAcademica = Me(i)
                For Each col As SubSonic.Where In Me.wheres
                    ' Case-insensitive property lookup bridges the database spelling
                    ' "PK_FormacaoAcademica" and the property Pk_FormacaoAcademica.
                    If (item.GetType().GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase).CanRead) Then
                            ' Read through the typed property, so a null CodFormacao yields 0 here
                            ' and matches a condition value of 0.
                            Dim val = item.GetType().GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase).GetValue(item, Nothing)
                        ' Conditions with any comparison other than Equals have no effect on the
                        ' result.
                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals is type-sensitive: a condition value of the string
                                ' "3" never equals an Integer 3, so such items are dropped.
                                If Not Object.Equals(val, col.ParameterValue) Then
                                    Me.Remove(item)
                                    ' After a removal no further conditions are checked for that
                                    ' item; only the inner loop is exited.
                                    Exit For
                                End If
                        End Select
                    End If
                Next
            Next
            Return Me
        End Function
End Class

''' <summary>
''' This is an ActiveRecord class which wraps the ME_FormacaoAcademica table.
''' </summary>
<Serializable()> _
Public Class Me_FormacaoAcademica
    Inherits ActiveRecord(Of Me_FormacaoAcademica)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Schema, then base defaults, then MarkNew, so a later Save inserts this record.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips base SetDefaults; calls ForceDefaults only if asked, then marks the record new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

#Region "Default Settings"
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
#End Region

    ''' <summary>
    ''' Loads the row with this primary key; no MarkNew call, so LoadByKey sets the record's state.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by a database column name, such as "CodFormacao", and a value to match.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region "Schema and Query Accessor"
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Ensures the schema exists on first access, even when no instance has been created.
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
    ''' Runs once per type, while IsSchemaInitialized is False, then registers the table with the
    ''' provider.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            Dim tbl As New TableSchema.Table("ME_FormacaoAcademica", TableType.Table, DataService.GetInstance("SubSonicProviderFenneZa"))
            tbl.Columns = New TableSchema.TableColumnCollection()
            tbl.SchemaName = "dbo"

            ' Add order fixes the indexes used by the typed column accessors: 0 key, 1
            ' CodFormacao, 2 FormacaoAcademica.
            Dim colvarPk_FormacaoAcademica As New TableSchema.TableColumn(tbl)
            colvarPk_FormacaoAcademica.ColumnName = "PK_FormacaoAcademica"
            colvarPk_FormacaoAcademica.DataType = DbType.Int32
            colvarPk_FormacaoAcademica.MaxLength = 0
            ' Identity column filled by the database, so Insert omits it and Update sets it
            ' explicitly.
            colvarPk_FormacaoAcademica.AutoIncrement = True
            colvarPk_FormacaoAcademica.IsNullable = False
            colvarPk_FormacaoAcademica.IsPrimaryKey = True
            colvarPk_FormacaoAcademica.IsForeignKey = False
            colvarPk_FormacaoAcademica.IsReadOnly = False
            tbl.Columns.Add(colvarPk_FormacaoAcademica)

            Dim colvarCodFormacao As New TableSchema.TableColumn(tbl)
            colvarCodFormacao.ColumnName = "CodFormacao"
            colvarCodFormacao.DataType = DbType.Int32
            colvarCodFormacao.MaxLength = 0
            colvarCodFormacao.AutoIncrement = False
            colvarCodFormacao.IsNullable = True
            colvarCodFormacao.IsPrimaryKey = False
            colvarCodFormacao.IsForeignKey = False
            colvarCodFormacao.IsReadOnly = False
            tbl.Columns.Add(colvarCodFormacao)

            Dim colvarFormacaoAcademica As New TableSchema.TableColumn(tbl)
            colvarFormacaoAcademica.ColumnName = "FormacaoAcademica"
            colvarFormacaoAcademica.DataType = DbType.AnsiString
            colvarFormacaoAcademica.MaxLength = 255
            colvarFormacaoAcademica.AutoIncrement = False
            colvarFormacaoAcademica.IsNullable = True
            colvarFormacaoAcademica.IsPrimaryKey = False
            colvarFormacaoAcademica.IsForeignKey = False
            colvarFormacaoAcademica.IsReadOnly = False
            tbl.Columns.Add(colvarFormacaoAcademica)

            ' The table becomes visible through Schema and is registered with the provider under
            ' "ME_FormacaoAcademica".
            BaseSchema = tbl
            DataService.Providers("SubSonicProviderFenneZa").AddSchema("ME_FormacaoAcademica", tbl)
        End If
    End Sub
#End Region

#Region "Shared Query methods"
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Design Time Strongly Typed Methods"

    <XmlAttribute("Pk_FormacaoAcademica")> _
    Public Property Pk_FormacaoAcademica() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_FormacaoAcademica)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Pk_FormacaoAcademica, Value)
        End Set
    End Property

    <XmlAttribute("CodFormacao")> _
    Public Property CodFormacao() As Integer
        Get
            ' Nullable integer read as Integer?, with null returned as 0; check
            ' CodFormacaoHasValue to tell them apart.
            Dim ret = GetColumnValue(Of Integer?)(Columns.CodFormacao)
            Return If(ret Is Nothing, CType(Nothing, Integer), CType(ret, Integer))
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.CodFormacao, Value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CodFormacaoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.CodFormacao) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            ' False writes null; True writes 0 only if the column was null, so an existing value
            ' such as 12 survives setting True.
            Dim storage As Integer? = GetColumnValue(Of Integer?)(Columns.CodFormacao)
            If Not value Then
                SetColumnValue(Columns.CodFormacao, Nothing)
            ElseIf value And Not storage IsNot Nothing Then
                SetColumnValue(Columns.CodFormacao, 0)
            End If
        End Set
    End Property

    <XmlAttribute("FormacaoAcademica")> _
    Public Property FormacaoAcademica() As String
        Get
            ' Plain text column, limited to 255 characters by the schema, with no null/empty
            ' distinction added here.
            Return GetColumnValue(Of String)(Columns.FormacaoAcademica)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.FormacaoAcademica, Value)
        End Set
    End Property

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Many To Many Helpers"

#End Region

#Region "ObjectDataSource support"


    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varCodFormacao As Integer,ByVal varFormacaoAcademica As String)
        ' Insert path: the parameterless constructor marks the item new, the key is left to the
        ' database, and CodFormacao is always written as a number.
        Dim item As New Me_FormacaoAcademica()

        item.CodFormacao = varCodFormacao
        item.FormacaoAcademica = varFormacaoAcademica

        ' Attribution name comes from the web request user when there is one, else from the thread
        ' principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FormacaoAcademica As Integer,ByVal varCodFormacao As Integer,ByVal varFormacaoAcademica As String)
        ' Built without loading the stored row, so both data columns are overwritten with the
        ' arguments.
        Dim item As New Me_FormacaoAcademica()

        item.Pk_FormacaoAcademica = varPk_FormacaoAcademica
        item.CodFormacao = varCodFormacao
        item.FormacaoAcademica = varFormacaoAcademica
        ' Marking the item as not new makes Save update the row keyed by varPk_FormacaoAcademica.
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
    ''' Index-based accessors that stay correct only while the schema's add order stays the same.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FormacaoAcademicaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property CodFormacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property FormacaoAcademicaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Database column names used for every column read and write; they must match those defined in
    ''' GetTableSchema.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Only there because a VB structure needs an instance member; all useful members are
        ''' Shared.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_FormacaoAcademica As String = "PK_FormacaoAcademica"
        Public Shared CodFormacao As String = "CodFormacao"
        Public Shared FormacaoAcademica As String = "FormacaoAcademica"
    End Structure
#End Region
End Class
End Namespace
