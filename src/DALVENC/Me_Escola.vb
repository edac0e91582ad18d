' Maps rows of the dbo.ME_Escolas table, reached through the provider named
' SubSonicProviderVencimentosP, to Me_Escola objects built on SubSonic's ActiveRecord. Every
' constructor and the Schema property first call SetSQLProps. That call builds the column list
' once and registers it with the provider, so loads, queries and saves all share one table
' definition. The typed properties read and write column values through the database names held in
' Columns. The two integer columns that allow null each have a HasValue companion. The shared
' Insert and Update build a fresh object from parameters and save it under the current user's
' name.
Imports System
Imports System.Data
Imports System.ComponentModel
Imports System.Web
Imports System.Threading
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALVENC
''' <summary>
''' This is an ActiveRecord class which wraps the ME_Escolas table.
''' </summary>
<Serializable()> _
Public Class Me_Escola
    Inherits ActiveRecord(Of Me_Escola)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a blank record in a fixed order: schema first, so the column set exists; then
    ''' SetDefaults; then MarkNew, so a later Save inserts a row rather than updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With True, ForceDefaults runs in place of SetDefaults. With False, neither defaults step
    ''' runs, and the object is still marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub


    ''' <summary>
    ''' Gives the loading constructors and the parameterless constructor one shared defaults step.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Applies defaults first, then lets LoadByKey fill the object from the row whose ID equals
    ''' keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Same order as the key constructor, but the row is matched on columnName = columnValue. Pass
    ''' a database column name, such as a value from Columns, for example "cod_escola".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Single entry point that every constructor and the Schema property call before anything reads
    ''' BaseSchema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Lazy accessor: the first read with no schema builds it. This lets CreateQuery and the
    ''' *Column properties work before any Me_Escola instance exists.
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
    ''' Builds only while the base class reports the schema as not initialized, so repeated
    ''' constructor calls reuse the first build. The order in which columns are added fixes the
    ''' positions the *Column properties read: ID 0, cod_escola 1, agrup_id 2, Nome 3, Sede 4,
    ''' Freguesia 5, F6 6. Inserting or reordering a column here shifts every later index.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("ME_Escolas", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            '    columns
            Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            ' ID is an auto-increment primary key that cannot be null, so its value comes from the
            ' database and Insert takes no ID parameter.
            colvarId.AutoIncrement = true
            colvarId.IsNullable = false
            colvarId.IsPrimaryKey = true
            colvarId.IsForeignKey = false
            colvarId.IsReadOnly = false
            schema.Columns.Add(colvarId)

            Dim colvarCodEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodEscola.ColumnName = "cod_escola"
            colvarCodEscola.DataType = DbType.Int32
            colvarCodEscola.MaxLength = 0
            colvarCodEscola.AutoIncrement = false
            ' cod_escola accepts null, which is why its property reads through Nullable(Of
            ' Integer) and has a HasValue companion; agrup_id below follows the same rule.
            colvarCodEscola.IsNullable = true
            colvarCodEscola.IsPrimaryKey = false
            colvarCodEscola.IsForeignKey = false
            colvarCodEscola.IsReadOnly = false
            schema.Columns.Add(colvarCodEscola)

            Dim colvarAgrupId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAgrupId.ColumnName = "agrup_id"
            colvarAgrupId.DataType = DbType.Int32
            colvarAgrupId.MaxLength = 0
            colvarAgrupId.AutoIncrement = false
            colvarAgrupId.IsNullable = true
            colvarAgrupId.IsPrimaryKey = false
            colvarAgrupId.IsForeignKey = false
            colvarAgrupId.IsReadOnly = false
            schema.Columns.Add(colvarAgrupId)

            Dim colvarNome As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNome.ColumnName = "Nome"
            ' AnsiString is the non-Unicode string type, and 255 is the width declared for Nome,
            ' Sede, Freguesia and F6 alike.
            colvarNome.DataType = DbType.AnsiString
            colvarNome.MaxLength = 255
            colvarNome.AutoIncrement = false
            colvarNome.IsNullable = true
            colvarNome.IsPrimaryKey = false
            colvarNome.IsForeignKey = false
            colvarNome.IsReadOnly = false
            schema.Columns.Add(colvarNome)

            Dim colvarSede As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarSede.ColumnName = "Sede"
            colvarSede.DataType = DbType.AnsiString
            colvarSede.MaxLength = 255
            colvarSede.AutoIncrement = false
            colvarSede.IsNullable = true
            colvarSede.IsPrimaryKey = false
            colvarSede.IsForeignKey = false
            colvarSede.IsReadOnly = false
            schema.Columns.Add(colvarSede)

            Dim colvarFreguesia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFreguesia.ColumnName = "Freguesia"
            colvarFreguesia.DataType = DbType.AnsiString
            colvarFreguesia.MaxLength = 255
            colvarFreguesia.AutoIncrement = false
            colvarFreguesia.IsNullable = true
            colvarFreguesia.IsPrimaryKey = false
            colvarFreguesia.IsForeignKey = false
            colvarFreguesia.IsReadOnly = false
            schema.Columns.Add(colvarFreguesia)

            Dim colvarF6 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarF6.ColumnName = "F6"
            colvarF6.DataType = DbType.AnsiString
            colvarF6.MaxLength = 255
            colvarF6.AutoIncrement = false
            colvarF6.IsNullable = true
            colvarF6.IsPrimaryKey = false
            colvarF6.IsForeignKey = false
            colvarF6.IsReadOnly = false
            schema.Columns.Add(colvarF6)

            ' Once BaseSchema is set, the Schema property's Nothing check no longer triggers a
            ' rebuild.
            BaseSchema = schema
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("ME_Escolas", schema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a SubSonic Query over this table, building the schema first through the Schema
    ''' property if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region


#Region "Props"
    ''' <summary>
    ''' Update relies on this setter to name the row it changes, because Update never loads the row.
    ''' </summary>
    <XmlAttribute("Id")> Public Property Id() As Integer
    Get
        Return GetColumnValue(Of Integer)(Columns.Id)
    End Get
    Set(value As Integer)
        SetColumnValue(Columns.Id, value)
    End Set
  End Property
  ''' <summary>
  ''' A null cod_escola reads as 0, the value of CType(Nothing, Integer), so a stored 0 and a null
  ''' look the same here. Use Cod_EscolaHasValue to tell them apart. The setter always stores an
  ''' integer, never null.
  ''' </summary>
  <XmlAttribute("Cod_Escola")> Public Property Cod_Escola() As Integer
    Get
        Dim resultValue As Integer
        Dim temp As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Cod_Escola)
        If (temp Is Nothing) Then
            resultValue = CType(Nothing, Integer)
        Else
            resultValue = temp
        End If
      Return resultValue
    End Get
    Set(value As Integer)
      SetColumnValue(Columns.Cod_Escola, value)
    End Set
  End Property
  ''' <summary>
  ''' The getter is True whenever the column holds any value, including 0. Setting False stores
  ''' null. Setting True stores 0 only when the column was null, so True on a column holding 7
  ''' leaves 7. The property is XmlIgnore, so XML output carries only Cod_Escola, which shows 0 for
  ''' a null.
  ''' </summary>
  <XmlIgnore()> Public Property Cod_EscolaHasValue() As Boolean
    Get
      Return Not (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Cod_Escola) Is Nothing)
    End Get
    Set(ByVal value As Boolean)
      Dim previousVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Cod_Escola)
      If (Not value) Then
        SetColumnValue(Columns.Cod_Escola, Nothing)
      ElseIf ((value = True) And (previousVal Is Nothing)) Then
        SetColumnValue(Columns.Cod_Escola, CType(Nothing, Integer))
      End If
    End Set
  End Property
  ''' <summary>
  ''' Same null-to-0 reading as Cod_Escola: a null agrup_id returns 0, and assigning any integer
  ''' clears the null.
  ''' </summary>
  <XmlAttribute("Agrup_Id")> Public Property Agrup_Id() As Integer
    Get
        Dim resultValue As Integer
        Dim temp As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Agrup_Id)
        If (temp Is Nothing) Then
            resultValue = CType(Nothing, Integer)
        Else
            resultValue = temp
        End If
      Return resultValue
    End Get
    Set(value As Integer)
      SetColumnValue(Columns.Agrup_Id, value)
    End Set
  End Property
  ''' <summary>
  ''' Same rules as Cod_EscolaHasValue: False writes null, and True writes 0 only over a null.
  ''' </summary>
  <XmlIgnore()> Public Property Agrup_IdHasValue() As Boolean
    Get
      Return Not (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Agrup_Id) Is Nothing)
    End Get
    Set(ByVal value As Boolean)
      Dim previousVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Agrup_Id)
      If (Not value) Then
        SetColumnValue(Columns.Agrup_Id, Nothing)
      ElseIf ((value = True) And (previousVal Is Nothing)) Then
        SetColumnValue(Columns.Agrup_Id, CType(Nothing, Integer))
      End If
    End Set
  End Property
  ''' <summary>
  ''' The four text properties have no HasValue companion; each hands the column value straight to
  ''' or from the base accessors.
  ''' </summary>
  <XmlAttribute("Nome")> Public Property Nome() As String
    Get
        Return GetColumnValue(Of String)(Columns.Nome)
    End Get
    Set(value As String)
      SetColumnValue(Columns.Nome, value)
    End Set
  End Property
  <XmlAttribute("Sede")> Public Property Sede() As String
    Get
        Return GetColumnValue(Of String)(Columns.Sede)
    End Get
    Set(value As String)
      SetColumnValue(Columns.Sede, value)
    End Set
  End Property
  <XmlAttribute("Freguesia")> Public Property Freguesia() As String
    Get
        Return GetColumnValue(Of String)(Columns.Freguesia)
    End Get
    Set(value As String)
      SetColumnValue(Columns.Freguesia, value)
    End Set
  End Property
  <XmlAttribute("F6")> Public Property F6() As String
    Get
        Return GetColumnValue(Of String)(Columns.F6)
    End Get
    Set(value As String)
      SetColumnValue(Columns.F6, value)
    End Set
  End Property
#End Region


#Region "Shared Insert from Params"
''' <summary>
''' Inserts one row from parameters. The integer arguments are always written, so passing 0 stores 0
''' rather than null. To store a null code, use an instance and set its HasValue property to False
''' before saving.
''' </summary>
Public Overloads Shared Sub Insert(varCod_Escola as Integer,varAgrup_Id as Integer,varNome as String,varSede as String,varFreguesia as String,varF6 as String)
    Dim item As New Me_Escola()

    item.Cod_Escola = varCod_Escola
    
    item.Agrup_Id = varAgrup_Id
    
    item.Nome = varNome
    
    item.Sede = varSede
    
    item.Freguesia = varFreguesia
    
    item.F6 = varF6
    
    ' HttpContext.Current is Nothing outside a web request, so the thread principal's identity
    ' name is passed to Save instead.
    If HttpContext.Current IsNot Nothing Then
        item.Save(HttpContext.Current.User.Identity.Name)
    Else 
        item.Save(Thread.CurrentPrincipal.Identity.Name)
    End If
End Sub


#End Region

#Region "Shared Update from Params"
	''' <summary>
	''' Changes the row whose ID is varId without reading it first. Every column is overwritten with
	''' the arguments, so a caller must pass the current values of any field it does not mean to
	''' change.
	''' </summary>
	Public Overloads Shared Sub Update(varId as Integer,varCod_Escola as Integer,varAgrup_Id as Integer,varNome as String,varSede as String,varFreguesia as String,varF6 as String)
		Dim item As New Me_Escola()

		item.Id = varId
		
		item.Cod_Escola = varCod_Escola

         
        item.Agrup_Id = varAgrup_Id

         
        item.Nome = varNome

         
        item.Sede = varSede

         
        item.Freguesia = varFreguesia

         
        item.F6 = varF6

        ' A new object starts marked new. Clearing IsNew makes Save update the row keyed by Id
        ' instead of inserting a new one.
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
''' Each *Column property indexes Schema.Columns by position, so it stays correct only while
''' GetTableSchema adds columns in the same order.
''' </summary>
Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(0)
    End Get
End Property

Public Shared ReadOnly Property Cod_EscolaColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(1)
    End Get
End Property

Public Shared ReadOnly Property Agrup_IdColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(2)
    End Get
End Property

Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(3)
    End Get
End Property

Public Shared ReadOnly Property SedeColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(4)
    End Get
End Property

Public Shared ReadOnly Property FreguesiaColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(5)
    End Get
End Property

Public Shared ReadOnly Property F6Column() As TableSchema.TableColumn
    Get
        Return Schema.Columns(6)
    End Get
End Property


#End Region
#Region "Columns Struct"
''' <summary>
''' Holds the database column names that the property accessors pass to the base class. They differ
''' from the property names in places, such as cod_escola and agrup_id. The instance field x is
''' there because a Visual Basic structure must declare at least one instance member.
''' </summary>
Public Structure Columns
        Dim x As Integer
        Public Shared Id As String = "ID"
        Public Shared Cod_Escola As String = "cod_escola"
        Public Shared Agrup_Id As String = "agrup_id"
        Public Shared Nome As String = "Nome"
        Public Shared Sede As String = "Sede"
        Public Shared Freguesia As String = "Freguesia"
        Public Shared F6 As String = "F6"

End Structure
#End Region


End Class
End Namespace
