' Maps the dbo.Logotipos table through SubSonic. Logotipo is an ActiveRecord with two nullable
' binary columns and an auto-increment ID key, and LogotipoCollection is its typed list with an
' in-memory equality filter. The schema is built once, on the first constructor call or Schema
' access, and registered with the SubSonicProviderVencimentosP provider. Properties use the names
' in Columns, and the typed column accessors use positions, so both follow the order and spelling
' in GetTableSchema. Insert lets the database assign the ID, while Update needs the caller's ID.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Web
Imports System.Web.Caching
Imports System.Collections.Generic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the Logotipo class.
''' </summary>
<Serializable()> _
Public Class LogotipoCollection
    Inherits ActiveList(Of Logotipo, LogotipoCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>LogotipoCollection</returns>
    Public Function Filter() As LogotipoCollection
        Dim i As Integer

        ' Iterating from the end keeps the indexes of unvisited items stable as items are removed.
        For i = Me.Count - 1 To 0 Step -1

            Dim item As Logotipo
            item = Me(i)

            Dim w As SubSonic.Where

            For Each w In Me.wheres

                Dim remove As Boolean = False
                Dim iValue As Object

                ' The criterion name must match a property name apart from case: "Id", or
                ' the database column "ID".
                Dim propInf As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If (propInf.CanRead) Then
                    iValue = propInf.GetValue(item, Nothing)
                    ' Only equality criteria are evaluated. Because Object.Equals also compares
                    ' runtime types, an Integer criterion on Id matches only when its value is a
                    ' boxed Integer.
                    Select Case w.Comparison

                        Case Comparison.Equals
                            If (Not Object.Equals(iValue, w.ParameterValue)) Then
                                remove = True
                            End If
                    End Select
                End If

                If remove Then
                    Me.Remove(item)
                    ' Once the item is removed, its remaining criteria are skipped.
                    Exit For
                End If

            Next

        Next

        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the Logotipos table.
''' </summary>
<Serializable()> _
Public Class Logotipo
    Inherits ActiveRecord(Of Logotipo)

#Region " .ctors and Default Settings "

    Public Sub New()
        Me.SetSQLProps()
        InitSetDefaults()
        ' Marks the record new so that Save inserts it, with ID left for the database to assign.
        Me.MarkNew()
    End Sub

    ''' <summary>
    ''' False skips defaults entirely, and True applies ForceDefaults; in both cases the record is
    ''' marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        Me.MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads one row by its ID key; defaults are set first and MarkNew is not called.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region " Schema and Query Accessor  "

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Building the schema on demand lets shared members work before any Logotipo has been
            ' constructed.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' The schema is built only while IsSchemaInitialized is false, so repeated constructor
        ' calls do not rebuild it.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("Logotipos", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarMinisterio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMinisterio.ColumnName = "Ministerio"
            colvarMinisterio.DataType = DbType.Binary
            ' 2147483647 is Integer.MaxValue, so no length limit is declared for either image
            ' column.
            colvarMinisterio.MaxLength = 2147483647
            colvarMinisterio.AutoIncrement = False
            colvarMinisterio.IsNullable = True
            colvarMinisterio.IsPrimaryKey = False
            colvarMinisterio.IsForeignKey = False
            colvarMinisterio.IsReadOnly = False
            schema.Columns.Add(colvarMinisterio)

            Dim colvarEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarEscola.ColumnName = "Escola"
            colvarEscola.DataType = DbType.Binary
            colvarEscola.MaxLength = 2147483647
            colvarEscola.AutoIncrement = False
            colvarEscola.IsNullable = True
            colvarEscola.IsPrimaryKey = False
            colvarEscola.IsForeignKey = False
            colvarEscola.IsReadOnly = False
            schema.Columns.Add(colvarEscola)

            Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            ' Because ID auto-increments, the database assigns it, which is why Insert takes no
            ' ID.
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False
            ' ID is added third, so IdColumn reads Columns(2), not Columns(0).
            schema.Columns.Add(colvarId)

            BaseSchema = schema
            ' Add this table to the database
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("Logotipos", schema)
        End If
    End Sub

    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region " Props "

    <XmlAttribute("Ministerio")> _
    Public Property Ministerio() As Byte()
        Get
            ' Returns the stored bytes as they are; a null column reads as Nothing, and no empty
            ' array is supplied.
            Return GetColumnValue(Of Byte())(Columns.Ministerio)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.Ministerio, value)
        End Set
    End Property

    <XmlAttribute("Escola")> _
    Public Property Escola() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.Escola)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.Escola, value)
        End Set
    End Property

    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Saves a new row from the two byte arrays; the database assigns the ID.
    ''' </summary>
    Public Shared Sub Insert(ByVal varMinisterio As Byte(), ByVal varEscola As Byte())
        Dim item As New Logotipo()

        item.Ministerio = varMinisterio

        item.Escola = varEscola


        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


    ''' <summary>
    ''' Overwrites the row with ID varId; with IsNew cleared, Save updates rather than inserts.
    ''' </summary>
    Public Shared Sub Update(ByVal varMinisterio As Byte(), ByVal varEscola As Byte(), ByVal varId As Integer)
        Dim item As New Logotipo()

        item.Ministerio = varMinisterio

        item.Escola = varEscola

        item.Id = varId


        item.IsNew = False
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region " Typed Columns "

    Public Shared ReadOnly Property MinisterioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            ' Position 2 matches the third Add in GetTableSchema.
            Return Schema.Columns(2)
        End Get
    End Property

#End Region

#Region " Columns Struct "

    Public Structure Columns

        Dim x As Integer
        Public Shared Ministerio As String = "Ministerio"
        Public Shared Escola As String = "Escola"
        ''' <summary>
        ''' The database spelling is "ID", while the property is Id; the case-insensitive lookup in
        ''' Filter accepts both.
        ''' </summary>
        Public Shared Id As String = "ID"

    End Structure

#End Region

End Class

End Namespace
