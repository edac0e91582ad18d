' Maps rows of dbo.ME_FormacaoAcademica to Me_FormacaoAcademica ActiveRecord objects and provides
' a collection that filters its loaded items in memory. The three-column schema is built once and
' registered with the SubSonicProviderVencimentosP provider. The constructors, Schema, CreateQuery
' and the *Column properties all use it. ID is the primary key but is not auto-incremented, so
' both Insert and Update take it from the caller. The nullable CodFormacao reads as 0 when null,
' and CodFormacaoHasValue tests or sets the null.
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
''' Strongly-typed collection for the Me_FormacaoAcademica class.
''' </summary>
<Serializable()> _
Public Class Me_FormacaoAcademicaCollection
    Inherits ActiveList(Of Me_FormacaoAcademica, Me_FormacaoAcademicaCollection)
    
    ''' <summary>
    ''' Removes every item that fails an Equals condition in wheres, changing this collection and
    ''' returning it. Values come from the item's property getters and are compared with
    ''' Object.Equals, so a null CodFormacao is seen as 0. Example: CodFormacao = 3 over items
    ''' holding 3, 4 and null keeps only the 3, while CodFormacao = 0 would keep the null one. The
    ''' value's type must match, so a Long 3 matches nothing. A comparison other than Equals removes
    ''' nothing.
    ''' </summary>
    Public Function Filter() As Me_FormacaoAcademicaCollection
        
        ' Counts down from the last index, so a removal never shifts an item not yet checked.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Me_FormacaoAcademica = Me(i)
            
            For Each j As Where In [wheres]
                ' A condition counts as a match unless an Equals test fails.
                Dim isMatch As Boolean = True
                
                ' ColumnName must be a property name such as "CodFormacao", in any casing,
                ' because GetProperty is called with IgnoreCase.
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
                ' The first failed condition removes the item and stops checking the rest for it.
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
''' This is an ActiveRecord class which wraps the ME_FormacaoAcademica table.
''' </summary>
<Serializable()> _
Public Class Me_FormacaoAcademica
    Inherits ActiveRecord(Of Me_FormacaoAcademica)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Defaults first, then MarkNew, so a later Save inserts the record.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' True swaps SetDefaults for ForceDefaults; False applies no defaults before marking the
    ''' record new.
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
    ''' Loads the row whose ID equals keyID after the defaults are applied.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by a database column name, such as a Columns value, matched to columnValue.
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
    ''' First read builds the schema, so shared members work without an instance.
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
    ''' Runs only while the base class reports no schema. The order fixes the positions the *Column
    ''' properties read: ID 0, CodFormacao 1, FormacaoAcademica 2.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("ME_FormacaoAcademica", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            '    columns
            Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            ' AutoIncrement is False, so the database does not generate ID. Every insert must
            ' supply a non-null value not already used as a key.
            colvarId.AutoIncrement = false
            colvarId.IsNullable = false
            colvarId.IsPrimaryKey = true
            colvarId.IsForeignKey = false
            colvarId.IsReadOnly = false
            schema.Columns.Add(colvarId)

            Dim colvarCodFormacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodFormacao.ColumnName = "CodFormacao"
            colvarCodFormacao.DataType = DbType.Int32
            colvarCodFormacao.MaxLength = 0
            colvarCodFormacao.AutoIncrement = false
            ' CodFormacao accepts null, hence the Nullable read and the HasValue companion.
            colvarCodFormacao.IsNullable = true
            colvarCodFormacao.IsPrimaryKey = false
            colvarCodFormacao.IsForeignKey = false
            colvarCodFormacao.IsReadOnly = false
            schema.Columns.Add(colvarCodFormacao)

            Dim colvarFormacaoAcademica As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFormacaoAcademica.ColumnName = "FormacaoAcademica"
            colvarFormacaoAcademica.DataType = DbType.AnsiString
            colvarFormacaoAcademica.MaxLength = 255
            colvarFormacaoAcademica.AutoIncrement = false
            colvarFormacaoAcademica.IsNullable = true
            colvarFormacaoAcademica.IsPrimaryKey = false
            colvarFormacaoAcademica.IsForeignKey = false
            colvarFormacaoAcademica.IsReadOnly = false
            schema.Columns.Add(colvarFormacaoAcademica)

            ' Once set, BaseSchema stops the Schema property from rebuilding.
            BaseSchema = schema
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("ME_FormacaoAcademica", schema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Query over this table, with the schema built first if needed.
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
  ''' <summary>
  ''' A null column returns 0, so 0 and null look alike here. The setter always stores an integer.
  ''' </summary>
  <XmlAttribute("CodFormacao")> Public Property CodFormacao() As Integer
    Get
        Dim resultValue As Integer
        Dim temp As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodFormacao)
        If (temp Is Nothing) Then
            resultValue = CType(Nothing, Integer)
        Else
            resultValue = temp
        End If
      Return resultValue
    End Get
    Set(value As Integer)
      SetColumnValue(Columns.CodFormacao, value)
    End Set
  End Property
  ''' <summary>
  ''' True for any stored value, including 0. Setting False writes null. Setting True writes 0 only
  ''' over a null, so an existing 5 stays 5. XmlIgnore leaves it out of XML, where a null shows as
  ''' 0.
  ''' </summary>
  <XmlIgnore()> Public Property CodFormacaoHasValue() As Boolean
    Get
      Return Not (GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodFormacao) Is Nothing)
    End Get
    Set(ByVal value As Boolean)
      Dim previousVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodFormacao)
      If (Not value) Then
        SetColumnValue(Columns.CodFormacao, Nothing)
      ElseIf ((value = True) And (previousVal Is Nothing)) Then
        SetColumnValue(Columns.CodFormacao, CType(Nothing, Integer))
      End If
    End Set
  End Property
  <XmlAttribute("FormacaoAcademica")> Public Property FormacaoAcademica() As String
    Get
        Return GetColumnValue(Of String)(Columns.FormacaoAcademica)
    End Get
    Set(value As String)
      SetColumnValue(Columns.FormacaoAcademica, value)
    End Set
  End Property
#End Region


#Region "Shared Insert from Params"
''' <summary>
''' Takes varId because ID is not generated. The integer code is always written, so 0 is stored
''' rather than null.
''' </summary>
Public Overloads Shared Sub Insert(varId as Integer,varCodFormacao as Integer,varFormacaoAcademica as String)
    Dim item As New Me_FormacaoAcademica()

    item.Id = varId
    
    item.CodFormacao = varCodFormacao
    
    item.FormacaoAcademica = varFormacaoAcademica
    
    ' Without a web request, the thread principal's name goes to Save.
    If HttpContext.Current IsNot Nothing Then
        item.Save(HttpContext.Current.User.Identity.Name)
    Else 
        item.Save(Thread.CurrentPrincipal.Identity.Name)
    End If
End Sub


#End Region

#Region "Shared Update from Params"
	''' <summary>
	''' Overwrites both data columns of the row with ID varId without loading it, so all current
	''' values must be passed.
	''' </summary>
	Public Overloads Shared Sub Update(varId as Integer,varCodFormacao as Integer,varFormacaoAcademica as String)
		Dim item As New Me_FormacaoAcademica()

		item.Id = varId
		
		item.CodFormacao = varCodFormacao

         
        item.FormacaoAcademica = varFormacaoAcademica

        ' Not new, so Save updates the row with this Id.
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
''' Positions match the order in which GetTableSchema adds columns.
''' </summary>
Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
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
''' Database column names used by the accessors. The instance field x meets the Visual Basic rule
''' that a structure have an instance member.
''' </summary>
Public Structure Columns
        Dim x As Integer
        Public Shared Id As String = "ID"
        Public Shared CodFormacao As String = "CodFormacao"
        Public Shared FormacaoAcademica As String = "FormacaoAcademica"

End Structure
#End Region


End Class
End Namespace
