' Maps the dbo.TipoAbonoFamilia table to SubSonic ActiveRecord objects and adds a typed collection
' of them. The table has an identity key, a nullable integer Tipo and a description of up to 255
' characters. Each constructor builds and registers the shared schema once, then marks the record
' new or loads it by key or column value. The integer Tipo is exposed as a plain Integer that
' reads 0 for null, with a companion flag to test or clear the null. The collection's Filter
' prunes loaded items in memory against the equality conditions in its wheres. Insert and Update
' save under the current user's name.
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
    ''' Strongly-typed collection for the TipoAbonoFamilium class.
    ''' </summary>
    <Serializable()> _
    Public Class TipoAbonoFamiliumCollection
        Inherits ActiveList(Of TipoAbonoFamilium, TipoAbonoFamiliumCollection)
        ''' <summary>
        ''' Removes items whose property values fail an Equals condition, going from the last index
        ''' down so earlier removals do not disturb indexes still to be visited.
        ''' </summary>
        Public Function Filter() As TipoAbonoFamiliumCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim loadedObject As TipoAbonoFamilium = Me(i)

                ' Every condition is checked for each item until one removes it. With no wheres at
                ' all, nothing is removed.
                For Each column As Where In Me.wheres
                    'if the loaded value of the object is not equal to the where value then remove it from the collection
                    Dim remove As Boolean = False
                    ' GetProperty ignores case here. A where whose column name matches no readable
                    ' property is skipped and cannot remove the item.
                    Dim propertyInfo As PropertyInfo = loadedObject.GetType().GetProperty(column.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If propertyInfo IsNot Nothing AndAlso propertyInfo.CanRead Then
                        Dim objectValue As Object = propertyInfo.GetValue(loadedObject, Nothing)

                        ' Only Equals is acted on. Any other comparison leaves the item in place
                        ' regardless of its value.
                        Select Case column.Comparison
                            Case Comparison.Equals
                                ' For Tipo the property reads 0 when the column is null. An Equals
                                ' condition on Tipo with parameter 0 therefore keeps rows whose
                                ' Tipo is null, while a parameter of Nothing removes every item,
                                ' because the property never returns Nothing.
                                If Not (Object.Equals(objectValue, column.ParameterValue)) Then
                                    remove = True
                                End If

                            Case Else

                        End Select
                    End If

                    ' After removal, Exit For stops checking further conditions against an item
                    ' that is no longer in the collection.
                    If remove = True Then
                        Me.Remove(loadedObject)
                        Exit For
                    End If
                Next
            Next
            ' Returns the same, now reduced, collection rather than a copy.
            Return Me
        End Function
    End Class


    ''' <summary>
    ''' This is an ActiveRecord class which wraps the TipoAbonoFamilia table.
    ''' </summary>
    <Serializable()> _
    Public Class TipoAbonoFamilium
        Inherits ActiveRecord(Of TipoAbonoFamilium)
#Region "Default Settings"
        ''' <summary>
        ''' Builds the schema before defaults are set, and marks the object new so that Save inserts
        ''' it.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Defaults come only from ForceDefaults, and only when useDatabaseDefaults is True.
        ''' SetDefaults is not called on this path.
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
        ''' Loads by primary key. The record is not marked new here.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a record matching one column value, such as "Tipo" with 2, instead of the key.
        ''' </summary>
        Sub New(ByVal columnName As String, ByVal columnValue As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            Me.LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor and the Schema property call this. It only has an effect until
        ''' IsSchemaInitialized becomes true.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Allows shared members such as CreateQuery and the typed column accessors to work before
        ''' any instance exists, building the schema on first use.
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
        ''' The table is named TipoAbonoFamilia while the class is TipoAbonoFamilium. The schema and
        ''' its registration use the table name, and the class name is not used for them.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("TipoAbonoFamilia", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_TipoAbonoFamilia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_TipoAbonoFamilia.ColumnName = "PK_TipoAbonoFamilia"
                colvarPk_TipoAbonoFamilia.DataType = DbType.Int32
                colvarPk_TipoAbonoFamilia.MaxLength = 0
                colvarPk_TipoAbonoFamilia.AutoIncrement = True
                colvarPk_TipoAbonoFamilia.IsNullable = False
                colvarPk_TipoAbonoFamilia.IsPrimaryKey = True
                colvarPk_TipoAbonoFamilia.IsForeignKey = False
                colvarPk_TipoAbonoFamilia.IsReadOnly = False
                ' The key, Tipo and Descricao are added in this order. The typed column accessors
                ' read positions 0, 1 and 2 and follow it.
                schema.Columns.Add(colvarPk_TipoAbonoFamilia)

                Dim colvarTipo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTipo.ColumnName = "Tipo"
                colvarTipo.DataType = DbType.Int32
                colvarTipo.MaxLength = 0
                colvarTipo.AutoIncrement = False
                colvarTipo.IsNullable = True
                colvarTipo.IsPrimaryKey = False
                colvarTipo.IsForeignKey = False
                colvarTipo.IsReadOnly = False
                schema.Columns.Add(colvarTipo)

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
                DataService.Providers("SubSonicProviderMISI").AddSchema("TipoAbonoFamilia", schema)
            End If
        End Sub
#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Going through Schema guarantees the table is described before the query uses it.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Properties"

        <XmlAttribute("Pk_TipoAbonoFamilia")> _
        Public Property Pk_TipoAbonoFamilia() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_TipoAbonoFamilia)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_TipoAbonoFamilia, value)
            End Set
        End Property

        <XmlAttribute("Tipo")> _
        Public Property Tipo() As Integer
            Get
                ' A null Tipo reads as 0, so a stored 0 and a null look the same through this
                ' property. TipoHasValue separates them.
                Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Tipo)
                If (Not resultValue Is Nothing) Then
                    Return CType(resultValue, Int32)
                Else
                    Return 0
                End If

            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Tipo, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TipoHasValue() As Boolean
            Get
                If Not GetColumnValue(Of Nullable(Of Integer))(Columns.Tipo) Is Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting False stores null. Setting True stores 0 only if Tipo is currently null,
                ' so a Tipo of 4 stays 4 and a null becomes 0.
                Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Tipo)
                If (Not value) Then
                    SetColumnValue(Columns.Tipo, Nothing)
                Else
                    If (value And (resultValue Is Nothing)) Then
                        SetColumnValue(Columns.Tipo, 0)
                    End If
                End If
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
        Public Shared Sub Insert(ByVal varTipo As Integer, ByVal varDescricao As String)
            ' Insert leaves the key to the database, which the schema marks auto-increment. Tipo
            ' is always given a number, so an inserted row never has a null Tipo through this
            ' method.
            Dim item As New TipoAbonoFamilium()
            item.Tipo = varTipo
            item.Descricao = varDescricao

            ' Save receives the web user's name while a request is running, and the thread
            ' principal's name otherwise.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_TipoAbonoFamilia As Integer, ByVal varTipo As Integer, ByVal varDescricao As String)
            ' Skips loading the existing row. IsNew = False makes Save update the row with this
            ' key, using the Tipo and Descricao passed.
            Dim item As New TipoAbonoFamilium()
            item.Pk_TipoAbonoFamilia = varPk_TipoAbonoFamilia
            item.Tipo = varTipo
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

        Public Shared ReadOnly Property Pk_TipoAbonoFamiliaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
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
        ''' The field x satisfies the Visual Basic rule that a Structure declares an instance
        ''' member. The shared strings are the database column names the properties use.
        ''' </summary>
        Public Structure Columns

            Dim x As Integer

            Public Shared Pk_TipoAbonoFamilia As String = "PK_TipoAbonoFamilia"
            Public Shared Tipo As String = "Tipo"
            Public Shared Descricao As String = "Descricao"

        End Structure

#End Region
    End Class
End Namespace
