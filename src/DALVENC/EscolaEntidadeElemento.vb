' Maps rows of the dbo table EscolaEntidadeElementos, reached through the
' SubSonicProviderVencimentosP provider, to records holding an identity key and one nullable text
' column. It also adds a collection type that prunes loaded items in memory. Constructors and the
' Schema property build and register the table schema before any column is read or written. The
' shared Insert and Update helpers save a row under the current web or thread user name.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.DataService
Imports System.Collections.Generic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC

    '''<summary>
    '''A collection of EscolaEntidadeElemento objects.
    '''</summary>
    <Serializable()> _
    Public Class EscolaEntidadeElementoCollection
        Inherits ActiveList(Of EscolaEntidadeElemento, EscolaEntidadeElementoCollection)

        ''' <summary>
        ''' Removes loaded items that fail any Equals condition in Wheres and returns this same
        ''' collection; conditions with other comparison types are not applied.
        ''' </summary>
        Public Function Filter() As EscolaEntidadeElementoCollection
            ' Iterating backward keeps the indices not yet visited stable when an item is removed.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As EscolaEntidadeElemento = Me(i)

                For Each col As SubSonic.Where In Wheres
                    Dim remove As Boolean = False

                    ' The lookup ignores case, so "elemento" finds the Elemento property; each
                    ' Where must name a public instance property.
                    Dim val As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If val.CanRead Then
                        Dim testVal As Object = val.GetValue(item, Nothing)

                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                ' String values compare by exact value here, so "A" against "a"
                                ' differs and the item is removed; a null Elemento matches only a
                                ' null parameter.
                                If Not Object.Equals(testVal, col.ParameterValue) Then
                                    remove = True
                                End If
                        End Select

                        If remove Then
                            Me.Remove(item)
                            Exit For
                        End If
                    End If
                Next
            Next

            Return Me
        End Function
    End Class


    ''' <summary>
    ''' This is an ActiveRecord class which wraps the EscolaEntidadeElementos table.
    ''' </summary>
    <Serializable()> _
    Public Class EscolaEntidadeElemento
        Inherits ActiveRecord(Of EscolaEntidadeElemento)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Blank record for insertion: defaults are applied after the schema exists, and MarkNew
        ''' comes last.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' True applies ForceDefaults in place of SetDefaults; False leaves the values unset.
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
        ''' Loads by the ID primary key and, unlike the blank constructors, does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Builds the schema lazily, so shared members work before any instance is created.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' Skipped once the base reports the schema initialized, so provider registration
            ' happens only on the first build.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("EscolaEntidadeElementos", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' ID must stay first and Elemento second, because IdColumn and ElementoColumn
                ' return Schema.Columns(0) and Schema.Columns(1) by position.
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False
                schema.Columns.Add(colvarId)

                Dim colvarElemento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarElemento.ColumnName = "Elemento"
                ' An ANSI string of at most 255 characters; the property itself does not check the
                ' length.
                colvarElemento.DataType = DbType.AnsiString
                colvarElemento.MaxLength = 255
                colvarElemento.AutoIncrement = False
                colvarElemento.IsNullable = True
                colvarElemento.IsPrimaryKey = False
                colvarElemento.IsForeignKey = False
                colvarElemento.IsReadOnly = False
                schema.Columns.Add(colvarElemento)

                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("EscolaEntidadeElementos", schema)
            End If
        End Sub

        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        <XmlAttribute("Id")> _
        Public Property Id() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id, value)
            End Set
        End Property

        <XmlAttribute("Elemento")> _
        Public Property Elemento() As String
            Get
                Return GetColumnValue(Of String)(Columns.Elemento)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Elemento, value)
            End Set
        End Property

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Methods"

#End Region

#Region "Shared Methods"

        ''' <summary>
        ''' The ID is left unset because the database assigns it on insert.
        ''' </summary>
        Public Shared Sub Insert(ByVal varElemento As String)
            Dim item As New EscolaEntidadeElemento()

            item.Elemento = varElemento

            ' Web requests save under the request user's name, and other callers save under the
            ' thread principal's name.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Writes varElemento over the row with ID varId without loading that row first.
        ''' </summary>
        Public Shared Sub Update(ByVal varId As Integer, ByVal varElemento As String)
            Dim item As New EscolaEntidadeElemento()

            item.Id = varId

            item.Elemento = varElemento

            ' Marks the record as existing so Save updates instead of inserting.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property ElementoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        Public Structure Columns

            ''' <summary>
            ''' Present because a Visual Basic Structure needs at least one instance member; the
            ''' shared strings hold the column names.
            ''' </summary>
            Dim x As Integer
            Public Shared Id As String = "ID"
            Public Shared Elemento As String = "Elemento"
        End Structure

#End Region

    End Class
End Namespace
