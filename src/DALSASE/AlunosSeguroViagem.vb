' Maps the SE_AlunosSeguroViagem table onto a SubSonic ActiveRecord class and a typed list of
' those records. Every constructor and the Schema accessor run SetSQLProps first, so the table
' schema is built once, stored in BaseSchema and registered with the "SubSonicProviderGallerex"
' provider before any load, query or save. Properties read and write columns by the names held in
' the Columns structure. Each nullable column has a value property that substitutes a default for
' null, and a HasValue property that clears or fills it. Insert and Update build a record from
' arguments and save it under the current user's name.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Linq
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web


Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the AlunosSeguroViagem class.
''' </summary>
<Serializable()> _
Public Class AlunosSeguroViagemCollection
    Inherits ActiveList(Of AlunosSeguroViagem, AlunosSeguroViagemCollection)    
    
    Public Sub New()
    
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>AlunosSeguroViagemCollection</returns>
    Function Filter() As AlunosSeguroViagemCollection
        ' Walks from the last index down so that removing an item never shifts an item that has
        ' not been visited yet.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim obj As AlunosSeguroViagem = Me(i)
            ' All criteria must hold for an item to stay: the first criterion it fails removes it
            ' and skips the rest.
            For Each ett As SubSonic.Where In Me.wheres
                Dim isMatch As Boolean = False
                ' IgnoreCase lets a criterion named "FK_Aluno" find the property Fk_Aluno.
                Dim pi As System.Reflection.PropertyInfo = obj.GetType().GetProperty(ett.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(obj, Nothing)
                    ' Only Equals comparisons are evaluated; any other comparison leaves isMatch
                    ' False, so it never removes anything.
                    Select Case ett.Comparison
                        Case Comparison.Equals
                            ' isMatch here means "fails the criterion". For Fk_Aluno = 5, items
                            ' holding 7 are removed and items holding 5 stay. Object.Equals
                            ' compares boxed types too, so a Long 5 parameter does not equal an
                            ' Integer 5 property and would remove the item.
                            If Not Object.Equals(val, ett.ParameterValue) Then
                                isMatch = True
                            End If
                    End Select
                End If
                If isMatch Then
                    Me.Remove(obj)
                    Exit For
                End If
            Next
        Next
        ' Returns the same instance it filtered, not a copy.
        Return Me
    
    End Function
    
End Class

''' <summary>
''' This is an ActiveRecord class which wraps the SE_AlunosSeguroViagem table.
''' </summary>
<Serializable()> _
Public Class AlunosSeguroViagem
    Inherits ActiveRecord(Of AlunosSeguroViagem)
    
    #Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' New unsaved record with code-side defaults, flagged new so Save inserts it.
    ''' </summary>
    Public Sub New()
      SetSQLProps()
      InitSetDefaults()
      MarkNew()
    End Sub
    
    ''' <summary>
    ''' When useDatabaseDefaults is False, neither SetDefaults nor ForceDefaults runs, unlike the
    ''' other constructors.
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
    ''' Fills the record from the row whose primary key equals keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Fills the record from a row whose columnName column equals columnValue.
    ''' </summary>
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
	''' <summary>
	''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
	''' typed column properties work before any instance exists.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property
    
    Private Shared Sub GetTableSchema()           
        ' Guards against building and registering the schema more than once.
        If Not IsSchemaInitialized Then        
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("SE_AlunosSeguroViagem", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarPk_AlunoSeguroViagem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Auto-increment primary key, so Insert never sets it and the database assigns it on
            ' save.
            colvarPk_AlunoSeguroViagem.ColumnName = "PK_AlunoSeguroViagem"
            colvarPk_AlunoSeguroViagem.DataType = DbType.Int32
            colvarPk_AlunoSeguroViagem.MaxLength = 0
            colvarPk_AlunoSeguroViagem.AutoIncrement = True
            colvarPk_AlunoSeguroViagem.IsNullable = False
            colvarPk_AlunoSeguroViagem.IsPrimaryKey = True
            colvarPk_AlunoSeguroViagem.IsForeignKey = False
            colvarPk_AlunoSeguroViagem.IsReadOnly = False
            
            schema.Columns.Add(colvarPk_AlunoSeguroViagem)
            
            Dim colvarFk_SeguroViagem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_SeguroViagem.ColumnName = "FK_SeguroViagem"
            colvarFk_SeguroViagem.DataType = DbType.Int32
            colvarFk_SeguroViagem.MaxLength = 0
            colvarFk_SeguroViagem.AutoIncrement = False
            colvarFk_SeguroViagem.IsNullable = True
            colvarFk_SeguroViagem.IsPrimaryKey = False
            colvarFk_SeguroViagem.IsForeignKey = False
            colvarFk_SeguroViagem.IsReadOnly = False
            
            schema.Columns.Add(colvarFk_SeguroViagem)
            
            Dim colvarFk_Aluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Aluno.ColumnName = "FK_Aluno"
            colvarFk_Aluno.DataType = DbType.Int32
            colvarFk_Aluno.MaxLength = 0
            colvarFk_Aluno.AutoIncrement = False
            colvarFk_Aluno.IsNullable = True
            colvarFk_Aluno.IsPrimaryKey = False
            colvarFk_Aluno.IsForeignKey = False
            colvarFk_Aluno.IsReadOnly = False
            
            schema.Columns.Add(colvarFk_Aluno)
            
            Dim colvarIDEscalao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarIDEscalao.ColumnName = "IDEscalao"
            colvarIDEscalao.DataType = DbType.Int32
            colvarIDEscalao.MaxLength = 0
            colvarIDEscalao.AutoIncrement = False
            colvarIDEscalao.IsNullable = True
            colvarIDEscalao.IsPrimaryKey = False
            colvarIDEscalao.IsForeignKey = False
            colvarIDEscalao.IsReadOnly = False
            
            schema.Columns.Add(colvarIDEscalao)
            
            Dim colvarValorComparticipacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorComparticipacao.ColumnName = "ValorComparticipacao"
            colvarValorComparticipacao.DataType = DbType.Double
            colvarValorComparticipacao.MaxLength = 0
            colvarValorComparticipacao.AutoIncrement = False
            colvarValorComparticipacao.IsNullable = True
            colvarValorComparticipacao.IsPrimaryKey = False
            colvarValorComparticipacao.IsForeignKey = False
            colvarValorComparticipacao.IsReadOnly = False
            
            schema.Columns.Add(colvarValorComparticipacao)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            
            schema.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            ' AnsiString with MaxLength 50, the same as ModifiedBy.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            
            schema.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            
            schema.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            
            schema.Columns.Add(colvarModifiedBy)
            
            ' Columns are added in this order, and the typed column properties below read them
            ' back by position 0 to 8; reordering the additions would change what those properties
            ' return.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("SE_AlunosSeguroViagem", schema)
        End If
    End Sub
    
    Public Shared Function CreateQuery() As Query
        ' Going through Schema rather than BaseSchema makes sure the schema exists first.
        Return New Query(Schema)
    End Function
    
    #End Region	   
    
    #Region "Props"
          
    <XmlAttribute("Pk_AlunoSeguroViagem")> _
	Public Property Pk_AlunoSeguroViagem() As Integer
		Get
			' The primary key is read directly as Integer because the column is not nullable.
			Return GetColumnValue(Of Integer)(Columns.Pk_AlunoSeguroViagem)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Pk_AlunoSeguroViagem, value)
		End Set
	End Property
	  
	<XmlAttribute("Fk_SeguroViagem")> _
	Public Property Fk_SeguroViagem() As Integer
		Get
            ' A null column reads as 0, so a stored 0 and a null look the same here;
            ' Fk_SeguroViagemHasValue tells them apart.
            Dim hasVal = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SeguroViagem)
            If Not hasVal.HasValue Then
                        Return 0
            Else
                        Return hasVal.Value
            End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_SeguroViagem, value)
		End Set
	End Property
	
	  <XmlIgnore()> _
	Public Property Fk_SeguroViagemHasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SeguroViagem).HasValue
		End Get
		Set(ByVal value As Boolean)
            ' False stores null. True stores 0 only when the column is null, so an existing value
            ' such as 12 is kept, while a null becomes 0.
            Dim hasVal = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SeguroViagem)
			If Not value Then
				SetColumnValue(Columns.Fk_SeguroViagem, Nothing)
            ElseIf value And Not hasVal.HasValue Then
                        SetColumnValue(Columns.Fk_SeguroViagem, 0)
     		End If
		End Set
	End Property
	

	<XmlAttribute("Fk_Aluno")> _
	Public Property Fk_Aluno() As Integer
		Get
            ' Same null-to-0 mapping as Fk_SeguroViagem; check Fk_AlunoHasValue to detect null.
            Dim hasVal = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            If Not hasVal.HasValue Then
                        Return 0
            Else
                        Return hasVal.Value
            End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Aluno, value)
		End Set
	End Property
	
	  <XmlIgnore()> _
	Public Property Fk_AlunoHasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno).HasValue
		End Get
		Set(ByVal value As Boolean)
            ' False clears the column to null; True fills a null with 0 and leaves any existing
            ' value alone.
            Dim hasVal = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
			If Not value Then
				SetColumnValue(Columns.Fk_Aluno, Nothing)
            ElseIf value And Not hasVal.HasValue Then
                        SetColumnValue(Columns.Fk_Aluno, 0)
     		End If
		End Set
	End Property
	

	<XmlAttribute("IDEscalao")> _
	Public Property IDEscalao() As Integer
		Get
            ' Null reads as 0; use IDEscalaoHasValue to distinguish null from a stored 0.
            Dim hasVal = GetColumnValue(Of Nullable(Of Integer))(Columns.IDEscalao)
            If Not hasVal.HasValue Then
                        Return 0
            Else
                        Return hasVal.Value
            End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.IDEscalao, value)
		End Set
	End Property
	
	  <XmlIgnore()> _
	Public Property IDEscalaoHasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of Integer))(Columns.IDEscalao).HasValue
		End Get
		Set(ByVal value As Boolean)
            ' False clears the column; True sets 0 only when it is currently null.
            Dim hasVal = GetColumnValue(Of Nullable(Of Integer))(Columns.IDEscalao)
			If Not value Then
				SetColumnValue(Columns.IDEscalao, Nothing)
            ElseIf value And Not hasVal.HasValue Then
                        SetColumnValue(Columns.IDEscalao, 0)
     		End If
		End Set
	End Property
	

	<XmlAttribute("ValorComparticipacao")> _
	Public Property ValorComparticipacao() As Double
		Get
            ' Null reads as 0.0; ValorComparticipacaoHasValue reports whether a value is actually
            ' stored.
            Dim hasVal = GetColumnValue(Of Nullable(Of Double))(Columns.ValorComparticipacao)
            If Not hasVal.HasValue Then
                        Return 0
            Else
                        Return hasVal.Value
            End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.ValorComparticipacao, value)
		End Set
	End Property
	
	  <XmlIgnore()> _
	Public Property ValorComparticipacaoHasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of Double))(Columns.ValorComparticipacao).HasValue
		End Get
		Set(ByVal value As Boolean)
            ' False clears the column; True fills a null with 0 and keeps an existing amount.
            Dim hasVal = GetColumnValue(Of Nullable(Of Double))(Columns.ValorComparticipacao)
			If Not value Then
				SetColumnValue(Columns.ValorComparticipacao, Nothing)
            ElseIf value And Not hasVal.HasValue Then
                        SetColumnValue(Columns.ValorComparticipacao, 0)
     		End If
		End Set
	End Property
	

	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As DateTime
		Get
            ' A null column reads as a fixed sentinel DateTime instead of DateTime.MinValue;
            ' CreatedOnHasValue reports whether a real value is stored.
            Dim hasVal = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not hasVal.HasValue Then
                        Return New DateTime(1900, 1, 1)
            Else
                        Return hasVal.Value
            End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property
	
	  <XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
		End Get
		Set(ByVal value As Boolean)
            ' False clears the column; True fills a null with the same sentinel date the getter
            ' returns, so reading after that gives an unchanged result.
            Dim hasVal = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			If Not value Then
				SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not hasVal.HasValue Then
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
     		End If
		End Set
	End Property
	

	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy() As String
		Get
			' No default is substituted, so a null column reads as Nothing.
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property
	

	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn() As DateTime
		Get
            ' Same sentinel substitution as CreatedOn for a null column.
            Dim hasVal = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not hasVal.HasValue Then
                        Return New DateTime(1900, 1, 1)
            Else
                        Return hasVal.Value
            End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property
	
	  <XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
		Get
			Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
		End Get
		Set(ByVal value As Boolean)
            ' False clears the column; True fills a null with the getter's sentinel date.
            Dim hasVal = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			If Not value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not hasVal.HasValue Then
                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
     		End If
		End Set
	End Property
	

	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy() As String
		Get
			' Returned as stored, Nothing when the column is null.
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.ModifiedBy, value)
		End Set
	End Property
	
	#End Region
	
	#Region "ObjectDataSource support"
	
	''' <summary>
	''' Inserts a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Insert(ByVal varFk_SeguroViagem As Integer, ByVal varFk_Aluno As Integer, ByVal varIDEscalao As Integer, ByVal varValorComparticipacao As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
		' The parameterless constructor marks the item as new, so Save performs an insert.
		Dim item As AlunosSeguroViagem = New AlunosSeguroViagem()
		' Each nullable column is assigned through its value property, so none stays null. Passing
		' 0, for example, stores 0 rather than null.
		item.Fk_SeguroViagem = varFk_SeguroViagem
		item.Fk_Aluno = varFk_Aluno
		item.IDEscalao = varIDEscalao
		item.ValorComparticipacao = varValorComparticipacao
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		' Inside a web request the save is attributed to the request user; otherwise it uses the
		' thread's principal.
		If HttpContext.Current IsNot Nothing Then
			item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	''' <summary>
	''' Updates a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Update(ByVal varPk_AlunoSeguroViagem As Integer, ByVal varFk_SeguroViagem As Integer, ByVal varFk_Aluno As Integer, ByVal varIDEscalao As Integer, ByVal varValorComparticipacao As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
		' The record is built in memory, not loaded, so every column is overwritten with the
		' arguments, including the creation fields.
		Dim item As AlunosSeguroViagem = New AlunosSeguroViagem()
		item.Pk_AlunoSeguroViagem = varPk_AlunoSeguroViagem
		item.Fk_SeguroViagem = varFk_SeguroViagem
		item.Fk_Aluno = varFk_Aluno
		item.IDEscalao = varIDEscalao
		item.ValorComparticipacao = varValorComparticipacao
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		' Clearing IsNew makes Save update the row identified by varPk_AlunoSeguroViagem instead
		' of inserting.
		item.IsNew = False
		If HttpContext.Current IsNot Nothing Then
			item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	#End Region
	
	#Region "Typed Columns"
    
	Public Shared ReadOnly Property Pk_AlunoSeguroViagemColumn() As TableSchema.TableColumn
		Get
			' Position 0 matches the first column added in GetTableSchema. Each property below
			' relies on that same add order.
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_SeguroViagemColumn() As TableSchema.TableColumn
		Get
			' Index 1 is the second column added, FK_SeguroViagem.
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property IDEscalaoColumn() As TableSchema.TableColumn
		Get
			' Index 3 is IDEscalao.
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property ValorComparticipacaoColumn() As TableSchema.TableColumn
		Get
			' Index 4 is ValorComparticipacao.
			Return Schema.Columns(4)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			' Index 7 is ModifiedOn.
			Return Schema.Columns(7)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			' Index 8, the last column added, ModifiedBy.
			Return Schema.Columns(8)
		End Get
	End Property
	
	#End Region	    
	
	#Region "Columns Struct"
	
	''' <summary>
	''' Column-name strings used by the property accessors; each must equal a ColumnName set in
	''' GetTableSchema.
	''' </summary>
	Public Structure Columns
		Public x As Integer
		Public Shared Pk_AlunoSeguroViagem As String = "PK_AlunoSeguroViagem"
		Public Shared Fk_SeguroViagem As String = "FK_SeguroViagem"
		Public Shared Fk_Aluno As String = "FK_Aluno"
		Public Shared IDEscalao As String = "IDEscalao"
		Public Shared ValorComparticipacao As String = "ValorComparticipacao"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
	End Structure
	
	#End Region
    
End Class
End Namespace
