' Maps the dbo.ME_Freguesias table to SubSonic ActiveRecord objects. Me_Freguesia is one row with
' typed properties over four columns, and Me_FreguesiaCollection is a list of rows with an
' in-memory Filter. Every constructor first runs SetSQLProps, which builds the table schema once
' and registers it with the SubSonicProviderInovarPessoal provider. CreateQuery and the column
' accessors depend on that schema, and the accessors read columns by position, so the order in
' which GetTableSchema adds columns is part of the contract. Insert and Update are shared helpers
' that build a record and save it under the current user's name.
Imports SubSonic
Imports SubSonic.Utilities
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Web.Security
Imports System.Threading

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the Me_Freguesia class.
''' </summary>
<Serializable>
Public Class Me_FreguesiaCollection
    Inherits ActiveList(Of Me_Freguesia, Me_FreguesiaCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Removes, in place, every item that fails any of the collection's where conditions and
    ''' returns the same collection, not a copy; with no conditions nothing is removed.
    ''' </summary>
    Public Function Filter() As Me_FreguesiaCollection
        ' Walks from the last index down so that removing the current item does not shift the
        ' items still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Me_Freguesia = Me(i)
            For Each w As Where In wheres
                Dim remove As Boolean = False
                ' Each where's column name must match a public instance property of the item,
                ' ignoring case, so "codfreg" finds CodFreg; if nothing matches, GetProperty
                ' returns Nothing and the CanRead check throws.
                Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim c As Object = pi.GetValue(item, Nothing)
                    ' Only Equals comparisons can remove an item; a where with any other
                    ' comparison leaves every item in place.
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals also compares types, so a where holding the Long 5
                            ' removes a row whose Pk_MEFreguesia is the Integer 5.
                            If Not Object.Equals(c, w.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' One failed condition is enough, and leaving the inner loop stops a later
                    ' condition from removing the same item again.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the ME_Freguesias table.
''' </summary>
<Serializable>
Public Class Me_Freguesia
    Inherits ActiveRecord(Of Me_Freguesia)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a blank record for insertion: schema first, then the class defaults, then marked new
    ''' so Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips SetDefaults; column defaults are forced only when useDatabaseDefaults is True.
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
    ''' Loads the row whose primary key equals keyID; the record is not marked new, so saving it
    ''' updates that row.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row found by matching the named column against columnValue, for example CodFreg
    ''' against a code.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region ".Schema Access"

    ''' <summary>
    ''' Return the meta data for this ActiveRecord
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema on first access, so shared members work before any instance
            ' exists.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' The schema is built once; once it is initialized, later calls do nothing.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("ME_Freguesias", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPk_MEFreguesia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_MEFreguesia.ColumnName = "PK_MEFreguesia"
            colvarPk_MEFreguesia.DataType = DbType.Int32
            colvarPk_MEFreguesia.MaxLength = 0
            ' The key is an identity column generated by the database, so Insert leaves
            ' Pk_MEFreguesia unset.
            colvarPk_MEFreguesia.AutoIncrement = True
            colvarPk_MEFreguesia.IsNullable = False
            colvarPk_MEFreguesia.IsPrimaryKey = True
            colvarPk_MEFreguesia.IsForeignKey = False
            colvarPk_MEFreguesia.IsReadOnly = False

            schema.Columns.Add(colvarPk_MEFreguesia)

            Dim colvarCodFreg As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodFreg.ColumnName = "CodFreg"
            colvarCodFreg.DataType = DbType.AnsiString
            ' All three text columns are nullable ANSI strings of at most 255 characters.
            colvarCodFreg.MaxLength = 255
            colvarCodFreg.AutoIncrement = False
            colvarCodFreg.IsNullable = True
            colvarCodFreg.IsPrimaryKey = False
            colvarCodFreg.IsForeignKey = False
            colvarCodFreg.IsReadOnly = False

            schema.Columns.Add(colvarCodFreg)

            Dim colvarFreguesia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFreguesia.ColumnName = "Freguesia"
            colvarFreguesia.DataType = DbType.AnsiString
            colvarFreguesia.MaxLength = 255
            colvarFreguesia.AutoIncrement = False
            colvarFreguesia.IsNullable = True
            colvarFreguesia.IsPrimaryKey = False
            colvarFreguesia.IsForeignKey = False
            colvarFreguesia.IsReadOnly = False

            schema.Columns.Add(colvarFreguesia)

            Dim colvarFreguesiaAscii As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFreguesiaAscii.ColumnName = "FreguesiaAscii"
            colvarFreguesiaAscii.DataType = DbType.AnsiString
            colvarFreguesiaAscii.MaxLength = 255
            colvarFreguesiaAscii.AutoIncrement = False
            colvarFreguesiaAscii.IsNullable = True
            colvarFreguesiaAscii.IsPrimaryKey = False
            colvarFreguesiaAscii.IsForeignKey = False
            colvarFreguesiaAscii.IsReadOnly = False

            schema.Columns.Add(colvarFreguesiaAscii)

            ' From here on, Schema returns this table object instead of rebuilding it.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("ME_Freguesias", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    Public Shared Function CreateQuery() As Query

        Return New Query(Schema)

    End Function
#End Region

#Region "Columns Struct"
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic structure needs at least one instance member, and this field only meets
        ''' that rule; the shared fields hold the column names that the typed properties pass to
        ''' GetColumnValue and SetColumnValue.
        ''' </summary>
        Dim x As Integer

        Public Shared Pk_MEFreguesia As String = "PK_MEFreguesia"
        Public Shared CodFreg As String = "CodFreg"
        Public Shared Freguesia As String = "Freguesia"
        Public Shared FreguesiaAscii As String = "FreguesiaAscii"

    End Structure

#End Region

#Region "Typed Columns"

    <XmlAttribute("Pk_MEFreguesia")>
    Public Property Pk_MEFreguesia As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_MEFreguesia)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_MEFreguesia, value)
        End Set
    End Property

    <XmlAttribute("CodFreg")>
    Public Property CodFreg As String
        Get
            Return GetColumnValue(Of String)(Columns.CodFreg)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CodFreg, value)
        End Set
    End Property

    <XmlAttribute("Freguesia")>
    Public Property Freguesia As String
        Get
            Return GetColumnValue(Of String)(Columns.Freguesia)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Freguesia, value)
        End Set
    End Property

    <XmlAttribute("FreguesiaAscii")>
    Public Property FreguesiaAscii As String
        Get
            Return GetColumnValue(Of String)(Columns.FreguesiaAscii)
        End Get
        Set(value As String)
            SetColumnValue(Columns.FreguesiaAscii, value)
        End Set
    End Property

#End Region

#Region "Inserting, Updating & Deleting"

    ''' <summary>
    ''' Inserts one row from the three text values; the database assigns the key.
    ''' </summary>
    Public Shared Sub Insert(varCodFreg As String, varFreguesia As String, varFreguesiaAscii As String)
        Dim item As New Me_Freguesia()

        item.CodFreg = varCodFreg

        item.Freguesia = varFreguesia

        item.FreguesiaAscii = varFreguesiaAscii

        ' Outside a web request, the thread principal supplies the name passed to Save; inside
        ' one, the request's user supplies it.
        If HttpContext.Current Is Nothing Then
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(HttpContext.Current.User.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes the arguments to the row with key varPk_MEFreguesia without reading it first, so all
    ''' three text columns take the argument values, Nothing included.
    ''' </summary>
    Public Shared Sub Update(varPk_MEFreguesia As Integer, varCodFreg As String, varFreguesia As String, varFreguesiaAscii As String)
        Dim item As New Me_Freguesia()

        item.Pk_MEFreguesia = varPk_MEFreguesia

        item.CodFreg = varCodFreg

        item.Freguesia = varFreguesia

        item.FreguesiaAscii = varFreguesiaAscii

        ' Clearing IsNew makes Save update the row with this key instead of inserting a new one.
        item.IsNew = False

        If HttpContext.Current Is Nothing Then
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(HttpContext.Current.User.Identity.Name)
        End If
    End Sub

#End Region

#Region "Schema Accessor"

    Public Shared ReadOnly Property Pk_MEFreguesiaColumn() As TableSchema.TableColumn

        Get

            ' Positions follow the Add order in GetTableSchema: 0 is the key, 1 CodFreg, 2
            ' Freguesia and 3 FreguesiaAscii; reordering those Adds changes what each accessor
            ' returns.
            Return [Schema].Columns(0)

        End Get

    End Property

    Public Shared ReadOnly Property CodFregColumn() As TableSchema.TableColumn

        Get

            Return [Schema].Columns(1)

        End Get

    End Property

    Public Shared ReadOnly Property FreguesiaColumn() As TableSchema.TableColumn

        Get

            Return [Schema].Columns(2)

        End Get

    End Property

    Public Shared ReadOnly Property FreguesiaAsciiColumn() As TableSchema.TableColumn

        Get

            Return [Schema].Columns(3)

        End Get

    End Property

#End Region

End Class
End Namespace
