' Maps the dbo C_Curso table to the Curso record class through SubSonic's ActiveRecord base. A
' shared schema is built once and registered with the SubSonicProviderEFA provider. This happens
' on the first construction or on the first read of Schema. Each property then reads and writes
' the row through the column names held in Columns, which must match the names given in that
' schema. The shared Insert and Update helpers build a fresh record, copy their arguments into it
' and save it under the current user's name.
Imports System
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Namespace LorroTix.DALEducacaoFormacaoAdultos
''' <summary>
''' An ActiveRecord class which can be used as a dynamic ORM or as a base for business objects
''' </summary>
<Serializable()> _
Public Class Curso
    Inherits ActiveRecord(Of Curso)
#Region ".ctors and Default Settings"
    ''' <summary>
    ''' Builds the schema before applying defaults so the base class has the column list in place.
    ''' MarkNew makes the first Save an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With True, ForceDefaults runs instead of SetDefaults. With False, neither runs and the
    ''' record starts with no defaults applied. Either way the record is marked new.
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
    ''' Defaults are applied first and then replaced by the row whose Pk_Curso equals keyID.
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

    ''' <summary>
    ''' Every constructor and Schema call this. The IsSchemaInitialized guard inside GetTableSchema
    ''' makes repeated calls do no work.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
	''' <summary>
	''' Builds the schema lazily, so CreateQuery and the typed column properties work before any
	''' Curso has been constructed.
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
			' The guard keeps the schema from being rebuilt and registered again on each
			' construction.
			If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("C_Curso", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
			' Columns are added in a fixed order, and the typed column properties read them back
			' by index 0 to 6. Any reordering here must be mirrored there.
			schema.Columns = New TableSchema.TableColumnCollection()
			schema.SchemaName = "dbo"
			Dim colvarPk_Curso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarPk_Curso.ColumnName = "Pk_Curso"
			colvarPk_Curso.DataType = DbType.Int32
			colvarPk_Curso.MaxLength = 0
			' The database generates this identity key. Insert therefore never sets it, while
			' Update must supply it.
			colvarPk_Curso.AutoIncrement = True
			colvarPk_Curso.IsNullable = False
			colvarPk_Curso.IsPrimaryKey = True
			colvarPk_Curso.IsForeignKey = False
			colvarPk_Curso.IsReadOnly = False
			schema.Columns.Add(colvarPk_Curso)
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
			Dim colvarNiveis As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNiveis.ColumnName = "Niveis"
			colvarNiveis.DataType = DbType.AnsiString
			colvarNiveis.MaxLength = 50
			colvarNiveis.AutoIncrement = False
			colvarNiveis.IsNullable = False
			colvarNiveis.IsPrimaryKey = False
			colvarNiveis.IsForeignKey = False
			colvarNiveis.IsReadOnly = False
			schema.Columns.Add(colvarNiveis)
			Dim colvarProfissional As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarProfissional.ColumnName = "Profissional"
			colvarProfissional.DataType = DbType.Boolean
			colvarProfissional.MaxLength = 0
			colvarProfissional.AutoIncrement = False
			' Profissional is the only nullable column in this table, which is why its property
			' has a HasValue companion.
			colvarProfissional.IsNullable = True
			colvarProfissional.IsPrimaryKey = False
			colvarProfissional.IsForeignKey = False
			colvarProfissional.IsReadOnly = False
			schema.Columns.Add(colvarProfissional)
			Dim colvarOpcoes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarOpcoes.ColumnName = "Opcoes"
			colvarOpcoes.DataType = DbType.Int32
			colvarOpcoes.MaxLength = 0
			colvarOpcoes.AutoIncrement = False
			colvarOpcoes.IsNullable = False
			colvarOpcoes.IsPrimaryKey = False
			colvarOpcoes.IsForeignKey = False
			colvarOpcoes.IsReadOnly = False
			schema.Columns.Add(colvarOpcoes)
			Dim colvarNomeDisciplinaExtra As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNomeDisciplinaExtra.ColumnName = "NomeDisciplinaExtra"
			colvarNomeDisciplinaExtra.DataType = DbType.AnsiString
			colvarNomeDisciplinaExtra.MaxLength = 200
			colvarNomeDisciplinaExtra.AutoIncrement = False
			colvarNomeDisciplinaExtra.IsNullable = False
			colvarNomeDisciplinaExtra.IsPrimaryKey = False
			colvarNomeDisciplinaExtra.IsForeignKey = False
			colvarNomeDisciplinaExtra.IsReadOnly = False
			schema.Columns.Add(colvarNomeDisciplinaExtra)
			Dim colvarCargaHorariaDisciplinaExtra As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCargaHorariaDisciplinaExtra.ColumnName = "CargaHorariaDisciplinaExtra"
			colvarCargaHorariaDisciplinaExtra.DataType = DbType.AnsiString
			colvarCargaHorariaDisciplinaExtra.MaxLength = 50
			colvarCargaHorariaDisciplinaExtra.AutoIncrement = False
			colvarCargaHorariaDisciplinaExtra.IsNullable = False
			colvarCargaHorariaDisciplinaExtra.IsPrimaryKey = False
			colvarCargaHorariaDisciplinaExtra.IsForeignKey = False
			colvarCargaHorariaDisciplinaExtra.IsReadOnly = False
			schema.Columns.Add(colvarCargaHorariaDisciplinaExtra)
				
			BaseSchema = schema
			'Add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderEFA").AddSchema("C_Curso",schema)
			End If
	End Sub
	
#End Region

#Region "Query Accessor"
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region

#Region "Properties"
	
	<XmlAttribute("Pk_Curso")> _
	Public Property Pk_Curso() As Integer 
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_Curso)
		End Get
		Set
			SetColumnValue(Columns.Pk_Curso, Value)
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
	 
	<XmlAttribute("Niveis")> _
	Public Property Niveis() As String 
		Get
			Return GetColumnValue(Of String)(Columns.Niveis)
		End Get
		Set
			SetColumnValue(Columns.Niveis, Value)
		End Set
	End Property
	 
	<XmlAttribute("Profissional")> _
	Public Property Profissional() As Boolean 
		Get
			' A NULL column reads as False, so through this property NULL and False look the same.
			' Use ProfissionalHasValue to tell them apart.
			Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Profissional)
			If Not c.HasValue Then
				Return False
			Else
				Return c.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.Profissional, Value)
		End Set
	End Property
	
	<XmlIgnore> _
	Public Property ProfissionalHasValue() As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Profissional) Is Nothing Then
				Return False
			Else
				Return True
			End If
		End Get
		Set
			' Setting False stores NULL. Setting True changes only a NULL, turning it into False,
			' and leaves an existing True or False untouched. For example, NULL with HasValue =
			' True becomes False, while True with HasValue = True stays True.
			Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Profissional)
			If Not value Then
				SetColumnValue(Columns.Profissional, Nothing)
			Else if value And Not c.HasValue Then
				SetColumnValue(Columns.Profissional, False)
			End If
		End Set
	End Property
	 
	<XmlAttribute("Opcoes")> _
	Public Property Opcoes() As Integer 
		Get
			Return GetColumnValue(Of Integer)(Columns.Opcoes)
		End Get
		Set
			SetColumnValue(Columns.Opcoes, Value)
		End Set
	End Property
	 
	<XmlAttribute("NomeDisciplinaExtra")> _
	Public Property NomeDisciplinaExtra() As String 
		Get
			Return GetColumnValue(Of String)(Columns.NomeDisciplinaExtra)
		End Get
		Set
			SetColumnValue(Columns.NomeDisciplinaExtra, Value)
		End Set
	End Property
	 
	<XmlAttribute("CargaHorariaDisciplinaExtra")> _
	Public Property CargaHorariaDisciplinaExtra() As String 
		Get
			Return GetColumnValue(Of String)(Columns.CargaHorariaDisciplinaExtra)
		End Get
		Set
			SetColumnValue(Columns.CargaHorariaDisciplinaExtra, Value)
		End Set
	End Property
	
#End Region

#Region "PrimaryKey Methods"


    
#End Region

#Region "ForeignKey Methods"
	
	
	''' <summary>
	''' Builds and runs a new query on each call, returning the MatrizModularCurso rows whose
	''' Fk_Curso equals this Pk_Curso. Nothing is cached.
	''' </summary>
	Public Function MatrizModularCursoRecords() As MatrizModularCursoCollection
		Return New MatrizModularCursoCollection().Where(MatrizModularCurso.Columns.Fk_Curso, Pk_Curso).Load
	End Function
	
#End Region
	
#Region "Methods"
''' <summary>
''' Profissional is taken as a plain Boolean, so rows inserted through this helper always get True
''' or False, never NULL.
''' </summary>
Public Shared Sub Insert(ByVal varDesignacao As String,ByVal varNiveis As String,ByVal varProfissional As Boolean,ByVal varOpcoes As Integer,ByVal varNomeDisciplinaExtra As String,ByVal varCargaHorariaDisciplinaExtra As String)
	Dim item as New Curso()
			
	item.Designacao = varDesignacao
			
	item.Niveis = varNiveis
			
	item.Profissional = varProfissional
			
	item.Opcoes = varOpcoes
			
	item.NomeDisciplinaExtra = varNomeDisciplinaExtra
			
	item.CargaHorariaDisciplinaExtra = varCargaHorariaDisciplinaExtra
	' Inside a web request the name passed to Save comes from the request's user. Otherwise it
	' comes from the thread's principal.
	If HttpContext.Current IsNot Nothing Then
	
	    item.Save(HttpContext.Current.User.Identity.Name)
	Else
	   
	    item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
End Sub

''' <summary>
''' Writes every column of the row keyed by varPk_Curso without loading it first. Each argument must
''' therefore carry the intended value, not only the changed ones.
''' </summary>
Public Shared Sub Update(ByVal varPk_Curso As Integer,ByVal varDesignacao As String,ByVal varNiveis As String,ByVal varProfissional As Boolean,ByVal varOpcoes As Integer,ByVal varNomeDisciplinaExtra As String,ByVal varCargaHorariaDisciplinaExtra As String)
	Dim item as New Curso()
			
		item.Pk_Curso = varPk_Curso 
		
		item.Designacao = varDesignacao 
		
		item.Niveis = varNiveis 
		
		item.Profissional = varProfissional 
		
		item.Opcoes = varOpcoes 
		
		item.NomeDisciplinaExtra = varNomeDisciplinaExtra 
		
		item.CargaHorariaDisciplinaExtra = varCargaHorariaDisciplinaExtra 
		
	' Clearing IsNew, which the constructor had set through MarkNew, makes Save update the row
	' keyed by Pk_Curso instead of inserting a new one.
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
	''' Index 0 matches the order used in GetTableSchema, and each typed column property below
	''' follows the same mapping.
	''' </summary>
	Public Shared ReadOnly Property Pk_CursoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property NiveisColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property ProfissionalColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property OpcoesColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	
	Public Shared ReadOnly Property NomeDisciplinaExtraColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
	
	Public Shared ReadOnly Property CargaHorariaDisciplinaExtraColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	
#End Region

#Region "Deep Save"
	Public Sub SetPKValues()
	End Sub
	
	''' <summary>
	''' Saves this record alone; nothing related is saved with it.
	''' </summary>
	Public Sub DeepSave()
		Save()
	End Sub
#End Region

#Region "Columns Struct"
	''' <summary>
	''' Holds the column names passed to GetColumnValue, SetColumnValue and Where. Field x is there
	''' because a Visual Basic Structure must declare at least one instance member.
	''' </summary>
	Public Structure Columns
		 Dim x As Integer
		
		Public Shared Pk_Curso As String = "Pk_Curso" 
		Public Shared Designacao As String = "Designacao" 
		Public Shared Niveis As String = "Niveis" 
		Public Shared Profissional As String = "Profissional" 
		Public Shared Opcoes As String = "Opcoes" 
		Public Shared NomeDisciplinaExtra As String = "NomeDisciplinaExtra" 
		Public Shared CargaHorariaDisciplinaExtra As String = "CargaHorariaDisciplinaExtra" 
	End Structure
	
#End Region
End Class
End Namespace
