' Maps the dbo.TipoAvaliacao table to SubSonic ActiveRecord objects and adds a typed collection of
' them. The table has an identity key and a required designation of up to 50 characters.
' Constructors make sure the shared schema is built and registered with the SubSonicProviderMISI
' provider once, then mark a record new or load it by key or column value. The collection's Filter
' removes, in place, each loaded item that fails one of its Equals conditions. The shared Insert
' and Update helpers build a record from plain values and save it under the current user's name.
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
    ''' Strongly-typed collection for the TipoAvaliacao class.
    ''' </summary>
    <Serializable()> _
    Public Class TipoAvaliacaoCollection
        Inherits ActiveList(Of TipoAvaliacao, TipoAvaliacaoCollection)
        ''' <summary>
        ''' Filters in place from the last index down, so a removal never skips the next item.
        ''' </summary>
        Public Function Filter() As TipoAvaliacaoCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim loadedObject As TipoAvaliacao = Me(i)

                For Each column As Where In Me.wheres
                    'if the loaded value of the object is not equal to the where value then remove it from the collection
                    Dim remove As Boolean = False
                    ' Property lookup by column name ignores case. An unmatched name is
                    ' ignored rather than removing the item.
                    Dim propertyInfo As PropertyInfo = loadedObject.GetType().GetProperty(column.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If propertyInfo IsNot Nothing AndAlso propertyInfo.CanRead Then
                        Dim objectValue As Object = propertyInfo.GetValue(loadedObject, Nothing)

                        ' Only Equals can remove an item. Other comparisons are accepted without
                        ' checking the value.
                        Select Case column.Comparison
                            Case Comparison.Equals
                                ' Object.Equals needs the same type as well as the same value. A
                                ' Designacao of "Oral" matches "Oral" but not "oral", since string
                                ' equality here is case-sensitive.
                                If Not (Object.Equals(objectValue, column.ParameterValue)) Then
                                    remove = True
                                End If

                            Case Else

                        End Select
                    End If

                    ' The item is removed on the first failed condition, and the remaining
                    ' conditions are not evaluated for it.
                    If remove = True Then
                        Me.Remove(loadedObject)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class


    ''' <summary>
    ''' This is an ActiveRecord class which wraps the TipoAvaliacao table.
    ''' </summary>
    <Serializable()> _
    Public Class TipoAvaliacao
        Inherits ActiveRecord(Of TipoAvaliacao)
#Region "Default Settings"
        ''' <summary>
        ''' The schema is set up before defaults, and MarkNew makes the first Save insert a row.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Only ForceDefaults, and only when useDatabaseDefaults is True, supplies defaults here.
        ''' SetDefaults is skipped.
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
        ''' Loads the row with primary key keyID and does not mark the record new.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a record matching one column value instead of the key.
        ''' </summary>
        Sub New(ByVal columnName As String, ByVal columnValue As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            Me.LoadByParam(columnName, columnValue)
        End Sub

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Builds the schema on first access when no record exists yet.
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
        ''' The IsSchemaInitialized guard keeps later calls from rebuilding or re-registering the
        ''' table.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("TipoAvaliacao", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_TipoAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_TipoAvaliacao.ColumnName = "PK_TipoAvaliacao"
                colvarPk_TipoAvaliacao.DataType = DbType.Int32
                colvarPk_TipoAvaliacao.MaxLength = 0
                colvarPk_TipoAvaliacao.AutoIncrement = True
                colvarPk_TipoAvaliacao.IsNullable = False
                colvarPk_TipoAvaliacao.IsPrimaryKey = True
                colvarPk_TipoAvaliacao.IsForeignKey = False
                colvarPk_TipoAvaliacao.IsReadOnly = False
                ' Only two columns are added: the key at position 0 and Designacao at position 1.
                ' The typed column accessors rely on those positions.
                schema.Columns.Add(colvarPk_TipoAvaliacao)

                Dim colvarDesignacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDesignacao.ColumnName = "Designacao"
                colvarDesignacao.DataType = DbType.AnsiString
                colvarDesignacao.MaxLength = 50
                colvarDesignacao.AutoIncrement = False
                ' Designacao is the only column besides the key that the schema marks as not
                ' nullable, so a record is expected to carry a designation before it is saved.
                colvarDesignacao.IsNullable = False
                colvarDesignacao.IsPrimaryKey = False
                colvarDesignacao.IsForeignKey = False
                colvarDesignacao.IsReadOnly = False
                schema.Columns.Add(colvarDesignacao)

                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderMISI").AddSchema("TipoAvaliacao", schema)
            End If
        End Sub
#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Building from Schema means this works before any TipoAvaliacao has been constructed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Properties"

        <XmlAttribute("Pk_TipoAvaliacao")> _
        Public Property Pk_TipoAvaliacao() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_TipoAvaliacao)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_TipoAvaliacao, value)
            End Set
        End Property

        <XmlAttribute("Designacao")> _
        Public Property Designacao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Designacao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Designacao, value)
            End Set
        End Property

#End Region


#Region "Inserts and Updates"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varDesignacao As String)
            ' Only the designation is set. The key is auto-increment, and the name passed to Save
            ' comes from the web user or the thread principal.
            Dim item As New TipoAvaliacao()
            item.Designacao = varDesignacao

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_TipoAvaliacao As Integer, ByVal varDesignacao As String)
            ' No read happens before the write. IsNew = False makes Save update the row whose key
            ' is varPk_TipoAvaliacao with the given designation.
            Dim item As New TipoAvaliacao()
            item.Pk_TipoAvaliacao = varPk_TipoAvaliacao
            item.Designacao = varDesignacao
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region


#Region "Typed Columns"

        Public Shared ReadOnly Property Pk_TipoAvaliacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property


#End Region
#Region "Columns Struct"
        ''' <summary>
        ''' Only two column names are held here, matching the two schema columns. The field x exists
        ''' because a Visual Basic Structure must have an instance member.
        ''' </summary>
        Public Structure Columns

            Dim x As Integer

            Public Shared Pk_TipoAvaliacao As String = "PK_TipoAvaliacao"
            Public Shared Designacao As String = "Designacao"

        End Structure

#End Region
    End Class
End Namespace
