' Maps rows of dbo.ME_EscolasPrivado to Me_EscolasPrivado ActiveRecord objects and adds a
' collection type that trims itself in memory. The record class builds its four-column schema once
' and registers it with the SubSonicProviderVencimentosP provider. It reads and writes values
' through the database names in Columns. The shared Insert and Update save from plain parameters
' under the current user's name. Me_EscolasPrivadoCollection.Filter checks the loaded items
' against the collection's where conditions and removes those that fail, changing the collection
' itself.
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Web
Imports System.Threading
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the Me_EscolasPrivado class.
''' </summary>
<Serializable()> _
Public Class Me_EscolasPrivadoCollection
    Inherits ActiveList(Of Me_EscolasPrivado, Me_EscolasPrivadoCollection)
    
    ''' <summary>
    ''' Removes every item that fails an Equals condition in wheres and returns this same
    ''' collection, not a copy. Values are compared with Object.Equals, so the types must match: a
    ''' boxed Integer 5 equals neither a Long 5 nor the string "5". Example: the condition Codigo =
    ''' "A1" over items with Codigo A1, B2 and A1 leaves the two A1 items. A comparison other than
    ''' Equals removes nothing.
    ''' </summary>
    Public Function Filter() As Me_EscolasPrivadoCollection
        
        ' Walks from the last index down, so removing an item never shifts one that is still to be
        ' visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Me_EscolasPrivado = Me(i)
            
            For Each j As Where In [wheres]
                ' Each condition starts as a match, and only a failed Equals test clears it.
                Dim isMatch As Boolean = True
                
                ' ColumnName is looked up as a property name, and GetProperty ignores case here.
                ' "Dre" and the column name "DRE" both work.
                Dim pi As Reflection.PropertyInfo = item.[GetType]().GetProperty(j.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case j.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, j.ParameterValue) Then
                                isMatch = False
                            End If
                    End Select
                End If
                ' One failed condition is enough: the item is removed and its remaining conditions
                ' are skipped.
                If Not isMatch Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
        
    End Function
    
End Class

''' <summary>
''' This is an ActiveRecord class which wraps the ME_EscolasPrivado table.
''' </summary>
<Serializable()> _
Public Class Me_EscolasPrivado
    Inherits ActiveRecord(Of Me_EscolasPrivado)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Applies defaults, then marks the record new, so a later Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' True runs ForceDefaults in place of SetDefaults; False applies neither.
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
    ''' Fills the object from the row whose ID equals keyID, after the defaults are set.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row where columnName, a database name such as a Columns value, equals columnValue.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region "Schema and Query Accessor"

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first read, so CreateQuery and the *Column properties work without an
    ''' instance.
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
    ''' Skipped once the base class reports the schema as initialized. Columns are added as ID 0,
    ''' Codigo 1, Designacao 2 and DRE 3, the positions the *Column properties read.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("ME_EscolasPrivado", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            '    columns
            Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            ' ID is auto-incremented by the database, so Insert does not take it.
            colvarId.AutoIncrement = true
            colvarId.IsNullable = false
            colvarId.IsPrimaryKey = true
            colvarId.IsForeignKey = false
            colvarId.IsReadOnly = false
            schema.Columns.Add(colvarId)

            Dim colvarCodigo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodigo.ColumnName = "Codigo"
            colvarCodigo.DataType = DbType.AnsiString
            ' Codigo is capped at 50 characters, while Designacao and DRE allow 255.
            colvarCodigo.MaxLength = 50
            colvarCodigo.AutoIncrement = false
            colvarCodigo.IsNullable = true
            colvarCodigo.IsPrimaryKey = false
            colvarCodigo.IsForeignKey = false
            colvarCodigo.IsReadOnly = false
            schema.Columns.Add(colvarCodigo)

            Dim colvarDesignacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDesignacao.ColumnName = "Designacao"
            colvarDesignacao.DataType = DbType.AnsiString
            colvarDesignacao.MaxLength = 255
            colvarDesignacao.AutoIncrement = false
            colvarDesignacao.IsNullable = true
            colvarDesignacao.IsPrimaryKey = false
            colvarDesignacao.IsForeignKey = false
            colvarDesignacao.IsReadOnly = false
            schema.Columns.Add(colvarDesignacao)

            Dim colvarDre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDre.ColumnName = "DRE"
            colvarDre.DataType = DbType.AnsiString
            colvarDre.MaxLength = 255
            colvarDre.AutoIncrement = false
            colvarDre.IsNullable = true
            colvarDre.IsPrimaryKey = false
            colvarDre.IsForeignKey = false
            colvarDre.IsReadOnly = false
            schema.Columns.Add(colvarDre)
    
            ' Setting BaseSchema here stops the Schema property from rebuilding.
            BaseSchema = schema
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("ME_EscolasPrivado", schema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a Query over this table, building the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region


#Region "Props"
    <XmlAttribute("Id")> Public Property Id() As Integer
    Get
        Return GetColumnValue(Of Integer)(Columns.Id)
    End Get
    Set(value As Integer)
        SetColumnValue(Columns.Id, value)
    End Set
  End Property
  <XmlAttribute("Codigo")> Public Property Codigo() As String
    Get
        Return GetColumnValue(Of String)(Columns.Codigo)
    End Get
    Set(value As String)
      SetColumnValue(Columns.Codigo, value)
    End Set
  End Property
  <XmlAttribute("Designacao")> Public Property Designacao() As String
    Get
        Return GetColumnValue(Of String)(Columns.Designacao)
    End Get
    Set(value As String)
      SetColumnValue(Columns.Designacao, value)
    End Set
  End Property
  ''' <summary>
  ''' The Dre property maps to the column DRE through Columns.Dre; the two names differ only in
  ''' case.
  ''' </summary>
  <XmlAttribute("Dre")> Public Property Dre() As String
    Get
        Return GetColumnValue(Of String)(Columns.Dre)
    End Get
    Set(value As String)
      SetColumnValue(Columns.Dre, value)
    End Set
  End Property
#End Region


#Region "Shared Insert from Params"
''' <summary>
''' Inserts a row from three strings and leaves the ID for the database to assign.
''' </summary>
Public Overloads Shared Sub Insert(varCodigo as String,varDesignacao as String,varDre as String)
    Dim item As New Me_EscolasPrivado()

    item.Codigo = varCodigo
    
    item.Designacao = varDesignacao
    
    item.Dre = varDre
    
    ' Outside a web request, the thread principal's name is passed to Save.
    If HttpContext.Current IsNot Nothing Then
        item.Save(HttpContext.Current.User.Identity.Name)
    Else 
        item.Save(Thread.CurrentPrincipal.Identity.Name)
    End If
End Sub


#End Region

#Region "Shared Update from Params"
	''' <summary>
	''' Overwrites all three text columns of the row with ID varId without reading it first. Every
	''' argument is written, so unchanged fields must be passed with their current values.
	''' </summary>
	Public Overloads Shared Sub Update(varId as Integer,varCodigo as String,varDesignacao as String,varDre as String)
		Dim item As New Me_EscolasPrivado()

		item.Id = varId
		
		item.Codigo = varCodigo

         
        item.Designacao = varDesignacao

         
        item.Dre = varDre

        ' Clearing IsNew makes Save update the row with this Id instead of inserting one.
        item.IsNew = false
			
    If HttpContext.Current IsNot Nothing Then
        item.Save(HttpContext.Current.User.Identity.Name)
    Else 
        item.Save(Thread.CurrentPrincipal.Identity.Name)
    End If
    End Sub

#End Region
#Region "Columns Struct"
''' <summary>
''' These indexes depend on the order in which GetTableSchema adds columns.
''' </summary>
Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(0)
    End Get
End Property

Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(1)
    End Get
End Property

Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(2)
    End Get
End Property

Public Shared ReadOnly Property DreColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(3)
    End Get
End Property


#End Region
#Region "Columns Struct"
''' <summary>
''' Holds the database column names used by the property accessors. The instance field x meets the
''' Visual Basic rule that a structure declare at least one instance member.
''' </summary>
Public Structure Columns
        Dim x As Integer
        Public Shared Id As String = "ID"
        Public Shared Codigo As String = "Codigo"
        Public Shared Designacao As String = "Designacao"
        Public Shared Dre As String = "DRE"

End Structure
#End Region


End Class
End Namespace
