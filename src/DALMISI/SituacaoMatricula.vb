' Maps the dbo.SituacaoMatricula table to SubSonic ActiveRecord objects and adds a typed
' collection of them. The table has an identity key, an abbreviation of up to 50 characters and a
' description of up to 255. Constructors build and register the shared schema once, then mark a
' record new or load it by key or column value. Properties, the shared Insert and Update helpers
' and the typed column accessors all rely on that schema and on the names in the Columns
' structure. The collection's Filter removes, in memory, each loaded item that fails an equality
' condition held in its wheres, and returns the collection itself.
Option Explicit On 
Option Strict On

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALMISI
    ''' <summary>
    ''' Strongly-typed collection for the SituacaoMatricula class.
    ''' </summary>
    <Serializable()> _
    Public Class SituacaoMatriculaCollection
        Inherits ActiveList(Of SituacaoMatricula, SituacaoMatriculaCollection)
        ''' <summary>
        ''' Walks the items from last to first, so removing one never shifts an item that has not
        ''' been visited yet. For example, items with Descricao "A", "B", "A" and one Equals
        ''' condition on Descricao "A" leave the first and third items.
        ''' </summary>
        Public Function Filter() As SituacaoMatriculaCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim loadedObject As SituacaoMatricula = Me(i)

                For Each column As Where In Me.wheres
                    'if the loaded value of the object is not equal to the where value then remove it from the collection
                    Dim remove As Boolean = False
                    ' Lookup by the where's column name ignores case. A name that matches no
                    ' readable property is ignored and never removes the item.
                    Dim propertyInfo As PropertyInfo = loadedObject.GetType().GetProperty(column.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If propertyInfo IsNot Nothing AndAlso propertyInfo.CanRead Then
                        Dim objectValue As Object = propertyInfo.GetValue(loadedObject, Nothing)

                        ' Only Equals conditions can remove an item. Every other comparison falls
                        ' to Case Else and keeps the item, whatever its value.
                        Select Case column.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares type as well as value. A property holding
                                ' Integer 5 does not match a parameter of Long 5, so that item is
                                ' removed. Two Nothing values do match.
                                If Not (Object.Equals(objectValue, column.ParameterValue)) Then
                                    remove = True
                                End If

                            Case Else

                        End Select
                    End If

                    ' Once a condition fails the item is already gone, so Exit For skips its
                    ' remaining conditions.
                    If remove = True Then
                        Me.Remove(loadedObject)
                        Exit For
                    End If
                Next
            Next
            ' Filtering happens in place and the same instance is returned, so the removed items
            ' are not kept anywhere.
            Return Me
        End Function
    End Class


    ''' <summary>
    ''' This is an ActiveRecord class which wraps the SituacaoMatricula table.
    ''' </summary>
    <Serializable()> _
    Public Class SituacaoMatricula
        Inherits ActiveRecord(Of SituacaoMatricula)
#Region "Default Settings"
        ''' <summary>
        ''' Schema setup comes first so the column list exists before SetDefaults, and MarkNew makes
        ''' the first Save an insert.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' SetDefaults is never called on this path. With useDatabaseDefaults False, no default
        ''' step runs at all before MarkNew.
        ''' </summary>
        Sub New(ByVal useDatabaseDefaults As Boolean)
            Me.SetSQLProps()
            If useDatabaseDefaults Then
                Me.ForceDefaults()
            End If
            Me.MarkNew()
        End Sub

        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Fills the record from the row whose key is keyID. The record is not marked new here.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads through any column, for example "Abreviatura" with a given abbreviation, instead
        ''' of the key.
        ''' </summary>
        Sub New(ByVal columnName As String, ByVal columnValue As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            Me.LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared by every constructor and by Schema. Only the first effective call builds
        ''' anything, because GetTableSchema checks IsSchemaInitialized.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Builds the schema on demand when it is read before any record exists, for example from
        ''' CreateQuery.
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
        ''' The guard means the table is described and registered with the SubSonicProviderMISI
        ''' provider once, however many records are created.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("SituacaoMatricula", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_SituacaoMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_SituacaoMatricula.ColumnName = "PK_SituacaoMatricula"
                colvarPk_SituacaoMatricula.DataType = DbType.Int32
                colvarPk_SituacaoMatricula.MaxLength = 0
                colvarPk_SituacaoMatricula.AutoIncrement = True
                colvarPk_SituacaoMatricula.IsNullable = False
                colvarPk_SituacaoMatricula.IsPrimaryKey = True
                colvarPk_SituacaoMatricula.IsForeignKey = False
                colvarPk_SituacaoMatricula.IsReadOnly = False
                ' The key, Abreviatura and Descricao are added in that order, and the typed column
                ' accessors rely on positions 0, 1 and 2 matching it.
                schema.Columns.Add(colvarPk_SituacaoMatricula)

                Dim colvarAbreviatura As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAbreviatura.ColumnName = "Abreviatura"
                colvarAbreviatura.DataType = DbType.AnsiString
                colvarAbreviatura.MaxLength = 50
                colvarAbreviatura.AutoIncrement = False
                colvarAbreviatura.IsNullable = True
                colvarAbreviatura.IsPrimaryKey = False
                colvarAbreviatura.IsForeignKey = False
                colvarAbreviatura.IsReadOnly = False
                schema.Columns.Add(colvarAbreviatura)

                Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDescricao.ColumnName = "Descricao"
                colvarDescricao.DataType = DbType.AnsiString
                colvarDescricao.MaxLength = 255
                colvarDescricao.AutoIncrement = False
                colvarDescricao.IsNullable = True
                colvarDescricao.IsPrimaryKey = False
                colvarDescricao.IsForeignKey = False
                colvarDescricao.IsReadOnly = False
                schema.Columns.Add(colvarDescricao)

                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderMISI").AddSchema("SituacaoMatricula", schema)
            End If
        End Sub
#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Reading Schema here means a query can be built before any SituacaoMatricula has been
        ''' constructed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Properties"

        ''' <summary>
        ''' The property is spelled Pk_ while the column is PK_. Access goes through
        ''' Columns.Pk_SituacaoMatricula, which holds the database spelling. Filter's
        ''' case-insensitive lookup lets a condition on "PK_SituacaoMatricula" reach this property.
        ''' </summary>
        <XmlAttribute("Pk_SituacaoMatricula")> _
        Public Property Pk_SituacaoMatricula() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_SituacaoMatricula)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_SituacaoMatricula, value)
            End Set
        End Property

        <XmlAttribute("Abreviatura")> _
        Public Property Abreviatura() As String
            Get
                Return GetColumnValue(Of String)(Columns.Abreviatura)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Abreviatura, value)
            End Set
        End Property

        <XmlAttribute("Descricao")> _
        Public Property Descricao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Descricao, value)
            End Set
        End Property

#End Region


#Region "Inserts and Updates"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varAbreviatura As String, ByVal varDescricao As String)
            ' The key is left unset because the schema marks it auto-increment. The name passed to
            ' Save comes from the web request's user when one exists, otherwise from the thread
            ' principal.
            Dim item As New SituacaoMatricula()
            item.Abreviatura = varAbreviatura
            item.Descricao = varDescricao

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_SituacaoMatricula As Integer, ByVal varAbreviatura As String, ByVal varDescricao As String)
            ' The stored row is never read. IsNew = False turns Save into an update keyed by
            ' varPk_SituacaoMatricula, writing the abbreviation and description given, including
            ' Nothing.
            Dim item As New SituacaoMatricula()
            item.Pk_SituacaoMatricula = varPk_SituacaoMatricula
            item.Abreviatura = varAbreviatura
            item.Descricao = varDescricao
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region


#Region "Typed Columns"

        Public Shared ReadOnly Property Pk_SituacaoMatriculaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property AbreviaturaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property


#End Region
#Region "Columns Struct"
        ''' <summary>
        ''' Column names as stored in the database. The field x is there because a Visual Basic
        ''' Structure needs at least one instance member.
        ''' </summary>
        Public Structure Columns

            Dim x As Integer

            Public Shared Pk_SituacaoMatricula As String = "PK_SituacaoMatricula"
            Public Shared Abreviatura As String = "Abreviatura"
            Public Shared Descricao As String = "Descricao"

        End Structure

#End Region
    End Class
End Namespace
