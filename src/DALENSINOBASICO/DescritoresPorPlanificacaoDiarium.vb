Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

	<Serializable()> _
	Public Class DescritoresPorPlanificacaoDiarium
		Inherits SubSonic.ActiveRecord(Of DescritoresPorPlanificacaoDiarium)
        
		
#Region ".ctors and Default Settings"
		
		''' <summary>
		''' The schema is built before SetDefaults runs, and MarkNew makes a later Save insert the
		''' record.
		''' </summary>
		Public Sub New()
		  SetSQLProps() 
		  InitSetDefaults()
		  MarkNew()
		End Sub
		
		''' <summary>
		''' ForceDefaults runs only for True and SetDefaults never runs here, so False applies no
		''' defaults routine at all.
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
		''' Defaults are applied first, and then the row whose primary key equals keyID is loaded
		''' over them.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
        
		''' <summary>
		''' columnName is a table column name, for example the value of Columns.Fk_Descritor.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub

		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
#End Region
        
#Region "Schema and Query Accessor"
	    
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
		Private Shared Sub GetTableSchema() 
			' The body runs only while IsSchemaInitialized is False, so the definition and
			' provider registration happen once.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("CA_DescritoresPorPlanificacaoDiaria", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schemaTable.Columns = New TableSchema.TableColumnCollection
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPkObjectivoPorPlanificacaoDiaria As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' The add order fixes the indexes used in the Columns Struct region: the primary
				' key is 0, Fk_Descritor 1 and Pk_PlanificacaoSemanal 2.
				colvarPkObjectivoPorPlanificacaoDiaria.ColumnName = "Pk_ObjectivoPorPlanificacaoDiaria"
				colvarPkObjectivoPorPlanificacaoDiaria.DataType = DbType.Int32
				colvarPkObjectivoPorPlanificacaoDiaria.MaxLength = 0
				colvarPkObjectivoPorPlanificacaoDiaria.AutoIncrement = True
				colvarPkObjectivoPorPlanificacaoDiaria.IsNullable = False
				colvarPkObjectivoPorPlanificacaoDiaria.IsPrimaryKey = True
				colvarPkObjectivoPorPlanificacaoDiaria.IsForeignKey = False
				colvarPkObjectivoPorPlanificacaoDiaria.IsReadOnly = False
				schemaTable.Columns.Add(colvarPkObjectivoPorPlanificacaoDiaria)
				
				Dim colvarFkDescritor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkDescritor.ColumnName = "Fk_Descritor"
				colvarFkDescritor.DataType = DbType.Int32
				colvarFkDescritor.MaxLength = 0
				colvarFkDescritor.AutoIncrement = False
				colvarFkDescritor.IsNullable = False
				colvarFkDescritor.IsPrimaryKey = False
				colvarFkDescritor.IsForeignKey = False
				colvarFkDescritor.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkDescritor)
				
				Dim colvarPkPlanificacaoSemanal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Pk_PlanificacaoSemanal is declared as an ordinary required Int32 with
				' IsPrimaryKey False, so Insert and Update set it like any other field.
				colvarPkPlanificacaoSemanal.ColumnName = "Pk_PlanificacaoSemanal"
				colvarPkPlanificacaoSemanal.DataType = DbType.Int32
				colvarPkPlanificacaoSemanal.MaxLength = 0
				colvarPkPlanificacaoSemanal.AutoIncrement = False
				colvarPkPlanificacaoSemanal.IsNullable = False
				colvarPkPlanificacaoSemanal.IsPrimaryKey = False
				colvarPkPlanificacaoSemanal.IsForeignKey = False
				colvarPkPlanificacaoSemanal.IsReadOnly = False
				schemaTable.Columns.Add(colvarPkPlanificacaoSemanal)
				
				' Assigned before provider registration so the Schema property returns this table.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_DescritoresPorPlanificacaoDiaria",schemaTable)
			End If
		End Sub
		
#End Region

#Region "Query Accessor"
	    Public Shared Function CreateQuery() As Query
	        Return New Query(Schema)
	    End Function
#End Region

		
#Region "Primary Key and Public Properties"
		' Primary Key
		<System.Xml.Serialization.XmlAttribute("Pk_ObjectivoPorPlanificacaoDiaria")> _
		Public Property Pk_ObjectivoPorPlanificacaoDiaria As Integer
			Get
				' Values are read and written through the name strings in Columns, not through the
				' schema index.
				Return MyBase.GetColumnValue(Of Integer)(Columns.Pk_ObjectivoPorPlanificacaoDiaria)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_ObjectivoPorPlanificacaoDiaria, value) 
			End Set
		End Property
		      
		
		<System.Xml.Serialization.XmlAttribute("Fk_Descritor")> _
		Public Property Fk_Descritor As Integer
			Get
				Return MyBase.GetColumnValue(Of Integer)(Columns.Fk_Descritor)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_Descritor, value) 
			End Set
		End Property
		      
		
		<System.Xml.Serialization.XmlAttribute("Pk_PlanificacaoSemanal")> _
		Public Property Pk_PlanificacaoSemanal As Integer
			Get
				Return MyBase.GetColumnValue(Of Integer)(Columns.Pk_PlanificacaoSemanal)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_PlanificacaoSemanal, value) 
			End Set
		End Property
		      
		
#End Region

#Region "Typed Insert/Update"
	
        ''' <summary>
        ''' Inserts one pairing and leaves the AutoIncrement key for the database to generate.
        ''' </summary>
        Public Shared Sub Insert(Byval varFk_Descritor as Integer ,Byval varPk_PlanificacaoSemanal as Integer ) 
		
		Dim item As new DescritoresPorPlanificacaoDiarium()
		
		item.Fk_Descritor = varFk_Descritor
		
		item.Pk_PlanificacaoSemanal = varPk_PlanificacaoSemanal
		
		if System.Web.HttpContext.Current IsNot Nothing Then
           item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
		End Sub
		
		
		''' <summary>
		''' Writes both non-key columns of the row keyed by varPk_ObjectivoPorPlanificacaoDiaria, so
		''' both values must be supplied even if only one changes.
		''' </summary>
		Public Shared Sub Update(Byval varPk_ObjectivoPorPlanificacaoDiaria as Integer ,Byval varFk_Descritor as Integer ,Byval varPk_PlanificacaoSemanal as Integer ) 
		Dim item As new DescritoresPorPlanificacaoDiarium()
		
		   item.Pk_ObjectivoPorPlanificacaoDiaria = varPk_ObjectivoPorPlanificacaoDiaria
		
		item.Fk_Descritor = varFk_Descritor
		
		item.Pk_PlanificacaoSemanal = varPk_PlanificacaoSemanal
		
	   ' Clearing IsNew after the constructor's MarkNew makes Save issue an update rather than an
	   ' insert.
	   item.IsNew = False 
	   If System.Web.HttpContext.Current IsNot Nothing Then
           item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
		End Sub
		
#End Region

#Region "Columns Struct"
		Public Shared ReadOnly Property Pk_ObjectivoPorPlanificacaoDiariaColumn() As TableSchema.TableColumn
			Get
				' Relies on the primary key being the first column added in GetTableSchema.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_DescritorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Pk_PlanificacaoSemanalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Structure Columns
		    
		   
		 ''' <summary>
		 ''' Present only because a Visual Basic structure needs at least one instance member;
		 ''' nothing here reads it.
		 ''' </summary>
		 Dim x As Integer
		 
			 Public Shared Pk_ObjectivoPorPlanificacaoDiaria As String = "Pk_ObjectivoPorPlanificacaoDiaria"
			 Public Shared Fk_Descritor As String = "Fk_Descritor"
			 Public Shared Pk_PlanificacaoSemanal As String = "Pk_PlanificacaoSemanal"

			
		End Structure
		
#End Region

		
	End Class
End Namespace
