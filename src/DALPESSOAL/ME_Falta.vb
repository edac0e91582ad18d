' Maps the dbo.ME_Faltas table to a SubSonic active record, Me_Falta, and provides
' Me_FaltaCollection, a typed list of those records. Each Me_Falta constructor builds the shared
' schema once before marking the record new or loading a row, and the typed properties read and
' write columns by the names in the Columns structure. The collection's Filter trims
' already-loaded items in memory against the equality conditions in its inherited wheres list,
' reading values through the same typed properties. The shared Insert and Update helpers save a
' filled instance under the current user's name.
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
''' Strongly-typed collection for the Me_Falta class.
''' </summary>
<Serializable()> _
Public Class Me_FaltaCollection
    Inherits ActiveList(Of Me_Falta, Me_FaltaCollection)
    Public Sub New()

    End Sub


     ''' <summary>
     ''' Removes, in place, every item that fails an equality condition in the inherited wheres
     ''' list, and returns this same collection rather than a copy.
     ''' </summary>
     Public Function Filter() As Me_FaltaCollection
            ' Walks backwards so that removing an item does not shift the indexes still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Me_Falta = Me(i)
                For Each col As SubSonic.Where In Me.wheres
                    ' The condition's column name is matched to a public instance property
                    ' ignoring case, so the column name "PK_MEFalta" finds the property
                    ' Pk_MEFalta.
                    If (item.GetType().GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase).CanRead) Then
                            ' Values come from the typed properties, so a null CodFalta reads as 0
                            ' and passes a condition whose value is 0.
                            Dim val = item.GetType().GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase).GetValue(item, Nothing)
                        ' Only Comparison.Equals is acted on; any other comparison leaves the item
                        ' in the collection.
                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares type as well as value, so an Integer 5
                                ' checked against a Long 5 or the string "5" fails and the item is
                                ' removed.
                                If Not Object.Equals(val, col.ParameterValue) Then
                                    Me.Remove(item)
                                    ' Once the item is removed its remaining conditions are
                                    ' skipped; Exit For leaves only the inner loop over wheres,
                                    ' and the outer loop moves on to the previous index.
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
''' This is an ActiveRecord class which wraps the ME_Faltas table.
''' </summary>
<Serializable()> _
Public Class Me_Falta
    Inherits ActiveRecord(Of Me_Falta)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a blank record: schema first, then base defaults, then MarkNew so that Save inserts.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Base SetDefaults is skipped here; ForceDefaults runs only when useDatabaseDefaults is True,
    ''' and the record is marked new either way.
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
    ''' Loads by primary key without calling MarkNew, so the record's state after construction comes
    ''' from LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName is a database column name, matching the strings in Columns such as "CodClasse".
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
    ''' Lazily builds the schema, so shared members such as CreateQuery work before any instance
    ''' exists.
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
    ''' Guarded by IsSchemaInitialized so the definition is built and registered with the provider
    ''' only once.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            Dim tbl As New TableSchema.Table("ME_Faltas", TableType.Table, DataService.GetInstance("SubSonicProviderFenneZa"))
            tbl.Columns = New TableSchema.TableColumnCollection()
            tbl.SchemaName = "dbo"

            ' Columns are added in the order the typed column accessors index them: 0 is
            ' PK_MEFalta and 3 is Falta.
            Dim colvarPk_MEFalta As New TableSchema.TableColumn(tbl)
            colvarPk_MEFalta.ColumnName = "PK_MEFalta"
            colvarPk_MEFalta.DataType = DbType.Int32
            colvarPk_MEFalta.MaxLength = 0
            ' Database-generated identity key; Insert does not set it, Update supplies it to pick
            ' the row.
            colvarPk_MEFalta.AutoIncrement = True
            colvarPk_MEFalta.IsNullable = False
            colvarPk_MEFalta.IsPrimaryKey = True
            colvarPk_MEFalta.IsForeignKey = False
            colvarPk_MEFalta.IsReadOnly = False
            tbl.Columns.Add(colvarPk_MEFalta)

            Dim colvarCodClasse As New TableSchema.TableColumn(tbl)
            colvarCodClasse.ColumnName = "CodClasse"
            ' CodClasse is text, not a number, unlike CodFalta; a value longer than 255 characters
            ' exceeds the declared length.
            colvarCodClasse.DataType = DbType.AnsiString
            colvarCodClasse.MaxLength = 255
            colvarCodClasse.AutoIncrement = False
            colvarCodClasse.IsNullable = True
            colvarCodClasse.IsPrimaryKey = False
            colvarCodClasse.IsForeignKey = False
            colvarCodClasse.IsReadOnly = False
            tbl.Columns.Add(colvarCodClasse)

            Dim colvarCodFalta As New TableSchema.TableColumn(tbl)
            colvarCodFalta.ColumnName = "CodFalta"
            colvarCodFalta.DataType = DbType.Int32
            colvarCodFalta.MaxLength = 0
            colvarCodFalta.AutoIncrement = False
            colvarCodFalta.IsNullable = True
            colvarCodFalta.IsPrimaryKey = False
            colvarCodFalta.IsForeignKey = False
            colvarCodFalta.IsReadOnly = False
            tbl.Columns.Add(colvarCodFalta)

            Dim colvarFalta As New TableSchema.TableColumn(tbl)
            colvarFalta.ColumnName = "Falta"
            colvarFalta.DataType = DbType.AnsiString
            colvarFalta.MaxLength = 255
            colvarFalta.AutoIncrement = False
            colvarFalta.IsNullable = True
            colvarFalta.IsPrimaryKey = False
            colvarFalta.IsForeignKey = False
            colvarFalta.IsReadOnly = False
            tbl.Columns.Add(colvarFalta)

            ' Publishing BaseSchema and registering under "ME_Faltas" marks the end of the
            ' one-time setup.
            BaseSchema = tbl
            DataService.Providers("SubSonicProviderFenneZa").AddSchema("ME_Faltas", tbl)
        End If
    End Sub
#End Region

#Region "Shared Query methods"
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Design Time Strongly Typed Methods"

    <XmlAttribute("Pk_MEFalta")> _
    Public Property Pk_MEFalta() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_MEFalta)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Pk_MEFalta, Value)
        End Set
    End Property

    <XmlAttribute("CodClasse")> _
    Public Property CodClasse() As String
        Get
            ' Text columns are read and written directly, with no HasValue companion property.
            Return GetColumnValue(Of String)(Columns.CodClasse)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.CodClasse, Value)
        End Set
    End Property

    <XmlAttribute("CodFalta")> _
    Public Property CodFalta() As Integer
        Get
            ' Nullable column read as Integer? with null returned as 0; CodFaltaHasValue is what
            ' separates null from a stored 0.
            Dim ret = GetColumnValue(Of Integer?)(Columns.CodFalta)
            Return If(ret Is Nothing, CType(Nothing, Integer), CType(ret, Integer))
        End Get
        Set(ByVal Value As Integer)
            ' Always stores a number, so the column is never null after this setter runs.
            SetColumnValue(Columns.CodFalta, Value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CodFaltaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.CodFalta) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            ' False sets the column to null; True writes 0 only when it was null, because IsNot
            ' binds tighter than Not and the test reads value And (storage Is Nothing).
            Dim storage As Integer? = GetColumnValue(Of Integer?)(Columns.CodFalta)
            If Not value Then
                SetColumnValue(Columns.CodFalta, Nothing)
            ElseIf value And Not storage IsNot Nothing Then
                SetColumnValue(Columns.CodFalta, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Falta")> _
    Public Property Falta() As String
        Get
            Return GetColumnValue(Of String)(Columns.Falta)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.Falta, Value)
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
    Public Shared Sub Insert(ByVal varCodClasse As String,ByVal varCodFalta As Integer,ByVal varFalta As String)
        ' The new item is marked new by its constructor, so Save inserts and the database assigns
        ' the key; CodFalta is an Integer here, so this path cannot store null.
        Dim item As New Me_Falta()

        item.CodClasse = varCodClasse
        item.CodFalta = varCodFalta
        item.Falta = varFalta

        ' Uses the web request user's name when a request is active, otherwise the thread
        ' principal's name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_MEFalta As Integer,ByVal varCodClasse As String,ByVal varCodFalta As Integer,ByVal varFalta As String)
        ' The row is not loaded first, so all three columns are written with the passed values,
        ' CodFalta included even when it is 0.
        Dim item As New Me_Falta()

        item.Pk_MEFalta = varPk_MEFalta
        item.CodClasse = varCodClasse
        item.CodFalta = varCodFalta
        item.Falta = varFalta
        ' With IsNew False, Save updates the row whose key is varPk_MEFalta rather than adding
        ' one.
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
    ''' Indexes must follow the add order in GetTableSchema; a reordered schema would make these
    ''' return the wrong column.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MEFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property CodClasseColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property CodFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property FaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Column-name strings used by the property accessors and usable as columnName in the loading
    ''' constructor; they must match the names given in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Present because a VB structure must declare an instance member; nothing reads it.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_MEFalta As String = "PK_MEFalta"
        Public Shared CodClasse As String = "CodClasse"
        Public Shared CodFalta As String = "CodFalta"
        Public Shared Falta As String = "Falta"
    End Structure
#End Region
End Class
End Namespace
