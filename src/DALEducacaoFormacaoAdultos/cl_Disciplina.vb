' Pairs a list type and a record type for the dbo C_Disciplina table. Disciplina follows the
' SubSonic ActiveRecord pattern: a schema built once and registered with SubSonicProviderEFA,
' properties reading and writing through the names in Columns, and shared Insert and Update
' helpers that save under the current user's name. DisciplinaCollection adds Filter, which prunes
' items already in memory against the collection's where clauses instead of querying again.
' ModuloRecords reaches the child Modulo rows through Fk_Disciplina.
Imports System
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Collections.Generic
Namespace LorroTix.DALEducacaoFormacaoAdultos
''' <summary>
''' Strongly-typed collection for the Disciplina class.
''' </summary>
<Serializable()> _
Public Class DisciplinaCollection
    Inherits ActiveList(Of Disciplina, DisciplinaCollection)
    Public Sub New()
    End Sub


    ''' <summary>
    ''' Walks the items from last to first so that removing one does not shift the indexes still to
    ''' be visited. Each clause reads the property whose name equals the clause's column name, so
    ''' column names must match property names exactly.
    ''' </summary>
    Public Function Filter() As DisciplinaCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Disciplina = Me(i)
            For Each col As SubSonic.Where In Me.wheres
                Dim compareTo As Boolean = False
                Dim pinfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName)
                If pinfo.CanRead Then
                    Dim val As Object = pinfo.GetValue(item, Nothing)

                    ' Only Equals clauses can remove an item, since any other comparison leaves
                    ' compareTo False. Object.Equals also compares types, so a boxed Integer 5
                    ' against a boxed Long 5 counts as different and the item is removed.
                    Select Case col.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, col.ParameterValue) Then
                                compareTo = True
                            End If
                    End Select
                End If

                ' One failing clause is enough: the item is removed and its remaining clauses are
                ' skipped. For example, with clauses Niveis = "A" and CodigoInterno = 3, an item
                ' whose Niveis is "B" is removed after the first check.
                If compareTo Then

                    Me.Remove(item)
                    Exit For
                End If

            Next
        Next
        ' Returns the same pruned list rather than a copy, so the caller's collection changes as
        ' well.
        Return Me

    End Function

End Class

''' <summary>
''' An ActiveRecord class which can be used as a dynamic ORM or as a base for business objects
''' </summary>
<Serializable()> _
Public Class Disciplina
    Inherits ActiveRecord(Of Disciplina)
#Region ".ctors and Default Settings"
    ''' <summary>
    ''' Builds the schema first, then applies defaults. MarkNew makes the first Save an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' True uses ForceDefaults in place of SetDefaults. False applies no defaults at all.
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
    ''' Applies the defaults, then loads the row whose Pk_Disciplina equals keyID over them.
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
	''' <summary>
	''' Builds the schema on demand, so the shared helpers work before any Disciplina exists.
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
			' Runs the build and the provider registration only once per type.
			If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("C_Disciplina", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
			' The five columns are added in order, and the typed column properties read them back
			' by index 0 to 4.
			schema.Columns = New TableSchema.TableColumnCollection()
			schema.SchemaName = "dbo"
			Dim colvarPk_Disciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarPk_Disciplina.ColumnName = "Pk_Disciplina"
			colvarPk_Disciplina.DataType = DbType.Int32
			colvarPk_Disciplina.MaxLength = 0
			colvarPk_Disciplina.AutoIncrement = True
			colvarPk_Disciplina.IsNullable = False
			colvarPk_Disciplina.IsPrimaryKey = True
			colvarPk_Disciplina.IsForeignKey = False
			colvarPk_Disciplina.IsReadOnly = False
			schema.Columns.Add(colvarPk_Disciplina)
			Dim colvarDesignacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDesignacao.ColumnName = "Designacao"
			colvarDesignacao.DataType = DbType.AnsiString
			colvarDesignacao.MaxLength = 200
			colvarDesignacao.AutoIncrement = False
			colvarDesignacao.IsNullable = False
			colvarDesignacao.IsPrimaryKey = False
			colvarDesignacao.IsForeignKey = False
			colvarDesignacao.IsReadOnly = False
			schema.Columns.Add(colvarDesignacao)
			Dim colvarAbreviatura As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAbreviatura.ColumnName = "Abreviatura"
			colvarAbreviatura.DataType = DbType.AnsiString
			colvarAbreviatura.MaxLength = 50
			colvarAbreviatura.AutoIncrement = False
			colvarAbreviatura.IsNullable = False
			colvarAbreviatura.IsPrimaryKey = False
			colvarAbreviatura.IsForeignKey = False
			colvarAbreviatura.IsReadOnly = False
			schema.Columns.Add(colvarAbreviatura)
			Dim colvarNiveis As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNiveis.ColumnName = "Niveis"
			colvarNiveis.DataType = DbType.AnsiString
			colvarNiveis.MaxLength = 100
			colvarNiveis.AutoIncrement = False
			' Niveis and CodigoInterno are this table's two nullable columns. Only CodigoInterno,
			' being an Integer, gets a HasValue companion property.
			colvarNiveis.IsNullable = True
			colvarNiveis.IsPrimaryKey = False
			colvarNiveis.IsForeignKey = False
			colvarNiveis.IsReadOnly = False
			schema.Columns.Add(colvarNiveis)
			Dim colvarCodigoInterno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCodigoInterno.ColumnName = "CodigoInterno"
			colvarCodigoInterno.DataType = DbType.Int32
			colvarCodigoInterno.MaxLength = 0
			colvarCodigoInterno.AutoIncrement = False
			colvarCodigoInterno.IsNullable = True
			colvarCodigoInterno.IsPrimaryKey = False
			colvarCodigoInterno.IsForeignKey = False
			colvarCodigoInterno.IsReadOnly = False
			schema.Columns.Add(colvarCodigoInterno)
				
			BaseSchema = schema
			'Add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderEFA").AddSchema("C_Disciplina",schema)
			End If
	End Sub
	
#End Region

#Region "Query Accessor"
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region

#Region "Properties"
	
	<XmlAttribute("Pk_Disciplina")> _
	Public Property Pk_Disciplina() As Integer 
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_Disciplina)
		End Get
		Set
			SetColumnValue(Columns.Pk_Disciplina, Value)
		End Set
	End Property
	 
	<XmlAttribute("Designacao")> _
	Public Property Designacao() As String 
		Get
			Return GetColumnValue(Of String)(Columns.Designacao)
		End Get
		Set
			SetColumnValue(Columns.Designacao, Value)
		End Set
	End Property
	 
	<XmlAttribute("Abreviatura")> _
	Public Property Abreviatura() As String 
		Get
			Return GetColumnValue(Of String)(Columns.Abreviatura)
		End Get
		Set
			SetColumnValue(Columns.Abreviatura, Value)
		End Set
	End Property
	 
	<XmlAttribute("Niveis")> _
	Public Property Niveis() As String 
		Get
			Return GetColumnValue(Of String)(Columns.Niveis)
		End Get
		Set
			SetColumnValue(Columns.Niveis, Value)
		End Set
	End Property
	 
	<XmlAttribute("CodigoInterno")> _
	Public Property CodigoInterno() As Integer 
		Get
			' A NULL column reads as 0, so through this property 0 and NULL look the same. Use
			' CodigoInternoHasValue to tell them apart.
			Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodigoInterno)
			If Not c.HasValue Then
				Return 0
			Else
				Return c.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.CodigoInterno, Value)
		End Set
	End Property
	
	<XmlIgnore> _
	Public Property CodigoInternoHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodigoInterno) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
			' Setting False stores NULL. Setting True stores 0 only when the column is NULL. For
			' example, 7 with HasValue = True stays 7, and NULL with HasValue = True becomes 0.
			Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodigoInterno)
			If Not value Then
				SetColumnValue(Columns.CodigoInterno, Nothing)
			Else if value And Not c.HasValue Then
				SetColumnValue(Columns.CodigoInterno, 0)
			End If
		End Set
	End Property
	
#End Region

#Region "PrimaryKey Methods"


    
#End Region

#Region "ForeignKey Methods"
	
	
	''' <summary>
	''' Queries the database on each call for the Modulo rows whose Fk_Disciplina equals this
	''' Pk_Disciplina.
	''' </summary>
	Public Function ModuloRecords() As ModuloCollection
		Return New ModuloCollection().Where(Modulo.Columns.Fk_Disciplina, Pk_Disciplina).Load
	End Function
	
#End Region
	
#Region "Methods"
''' <summary>
''' CodigoInterno arrives as a plain Integer, so rows inserted here never have a NULL CodigoInterno.
''' Niveis can still be passed as Nothing.
''' </summary>
Public Shared Sub Insert(ByVal varDesignacao As String,ByVal varAbreviatura As String,ByVal varNiveis As String,ByVal varCodigoInterno As Integer)
	Dim item as New Disciplina()
			
	item.Designacao = varDesignacao
			
	item.Abreviatura = varAbreviatura
			
	item.Niveis = varNiveis
			
	item.CodigoInterno = varCodigoInterno
	If HttpContext.Current IsNot Nothing Then
	
	    item.Save(HttpContext.Current.User.Identity.Name)
	Else
	   
	    item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
End Sub

''' <summary>
''' Replaces all four data columns of the row keyed by varPk_Disciplina without reading it first.
''' </summary>
Public Shared Sub Update(ByVal varPk_Disciplina As Integer,ByVal varDesignacao As String,ByVal varAbreviatura As String,ByVal varNiveis As String,ByVal varCodigoInterno As Integer)
	Dim item as New Disciplina()
			
		item.Pk_Disciplina = varPk_Disciplina 
		
		item.Designacao = varDesignacao 
		
		item.Abreviatura = varAbreviatura 
		
		item.Niveis = varNiveis 
		
		item.CodigoInterno = varCodigoInterno 
		
	' Without this line the record would still be marked new from the constructor, and Save would
	' insert a row instead of updating the existing one.
	item.IsNew = False
	If HttpContext.Current IsNot Nothing Then
	
	    item.Save(HttpContext.Current.User.Identity.Name)
	Else
	   
	    item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
End Sub


	


#End Region

#Region "Typed Columns"
	''' <summary>
	''' Each typed column property indexes Schema.Columns in the order GetTableSchema adds them.
	''' </summary>
	Public Shared ReadOnly Property Pk_DisciplinaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property AbreviaturaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property NiveisColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property CodigoInternoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	
#End Region

#Region "Deep Save"
	Public Sub SetPKValues()
	End Sub
	
	Public Sub DeepSave()
		Save()
	End Sub
#End Region

#Region "Columns Struct"
	''' <summary>
	''' These names must equal the ColumnName values in GetTableSchema. Field x is there because
	''' Visual Basic requires a Structure to have at least one instance member.
	''' </summary>
	Public Structure Columns
		 Dim x As Integer
		
		Public Shared Pk_Disciplina As String = "Pk_Disciplina" 
		Public Shared Designacao As String = "Designacao" 
		Public Shared Abreviatura As String = "Abreviatura" 
		Public Shared Niveis As String = "Niveis" 
		Public Shared CodigoInterno As String = "CodigoInterno" 
	End Structure
	
#End Region
End Class
End Namespace
