Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
	''' <summary>
	''' This is an ActiveRecord class which wraps the VencRemun1 table.
	''' </summary>
	<Serializable()> _
	Public Class VencRemun1
		Inherits ActiveRecord(Of VencRemun1)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates a row that is not yet in the database. SetSQLProps comes first so the shared
		''' schema exists before the base class applies defaults, and MarkNew makes the next Save an
		''' insert rather than an update.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Creates an unsaved row with a choice of defaults: True applies ForceDefaults, while
		''' False applies none at all, not even the SetDefaults used by the parameterless
		''' constructor, so every column starts unset. The row is marked new in both cases.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Single point through which the parameterless constructor and both loading constructors
		''' apply SetDefaults; the useDatabaseDefaults constructor does not come through here.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row whose primary key, the ID column, equals keyID. Defaults are set
		''' before LoadByKey, so any column the load fills replaces them; unlike the creating
		''' constructors this one does not call MarkNew.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by matching columnName against columnValue through LoadByParam; passing a name
		''' from the Columns structure keeps it in step with the schema. As with the key
		''' constructor, defaults are applied first and MarkNew is not called.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub
		
		''' <summary>
		''' Shared and declared Overloads, so the call inside each constructor binds to this class's
		''' version and builds this table's schema; repeated calls cost little because
		''' GetTableSchema skips all work once the schema is initialized.
		''' </summary>
		Protected Overloads Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"

		''' <summary>
		''' Lets shared code such as CreateQuery and the XxxColumn accessors use the schema before
		''' any instance has been constructed: when BaseSchema is still Nothing it is built on the
		''' spot, otherwise the stored table is returned unchanged.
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
		''' Declares all 45 columns in a fixed order, ID at index 0 through DeletedBy at index 44.
		''' The positional XxxColumn accessors depend on that order, so inserting, removing or
		''' moving a column here shifts every later index and must be matched in those accessors.
		''' </summary>
		Private Shared Sub GetTableSchema()
			' Guard that makes the build run once; without it every constructor call would rebuild
			' the table and hand it to the provider again.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("VencRemun1", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				' Qualifies the table as dbo.VencRemun1 for the SQL the provider generates.
				schemaTable.SchemaName = "dbo"
				'columns

				Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				' ID is the only auto-increment column and the only one declared non-nullable; the
				' database assigns it, which is why Insert never sets it while Update must.
				colvarId.AutoIncrement = True
				colvarId.IsNullable = False
				colvarId.IsPrimaryKey = True
				colvarId.IsForeignKey = False
				colvarId.IsReadOnly = False
				schemaTable.Columns.Add(colvarId)
				
				Dim colvarIDVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIDVencimento.ColumnName = "IDVencimento"
				colvarIDVencimento.DataType = DbType.Int32
				colvarIDVencimento.MaxLength = 0
				colvarIDVencimento.AutoIncrement = False
				colvarIDVencimento.IsNullable = True
				colvarIDVencimento.IsPrimaryKey = False
				' IsForeignKey is False for every column here, including the ID-prefixed ones such
				' as IDVencimento, so the schema itself declares no link to another table.
				colvarIDVencimento.IsForeignKey = False
				colvarIDVencimento.IsReadOnly = False
				schemaTable.Columns.Add(colvarIDVencimento)
				
				Dim colvarIDAbono As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIDAbono.ColumnName = "IDAbono"
				colvarIDAbono.DataType = DbType.Int32
				colvarIDAbono.MaxLength = 0
				colvarIDAbono.AutoIncrement = False
				colvarIDAbono.IsNullable = True
				colvarIDAbono.IsPrimaryKey = False
				colvarIDAbono.IsForeignKey = False
				colvarIDAbono.IsReadOnly = False
				schemaTable.Columns.Add(colvarIDAbono)
				
				Dim colvarIDFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIDFuncionario.ColumnName = "IDFuncionario"
				colvarIDFuncionario.DataType = DbType.Int32
				colvarIDFuncionario.MaxLength = 0
				colvarIDFuncionario.AutoIncrement = False
				colvarIDFuncionario.IsNullable = True
				colvarIDFuncionario.IsPrimaryKey = False
				colvarIDFuncionario.IsForeignKey = False
				colvarIDFuncionario.IsReadOnly = False
				schemaTable.Columns.Add(colvarIDFuncionario)
				
				Dim colvarAcumular1 As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAcumular1.ColumnName = "Acumular1"
				' Double columns such as this one pair with Double properties; MaxLength stays 0
				' on every non-text column, where a length does not apply.
				colvarAcumular1.DataType = DbType.Double
				colvarAcumular1.MaxLength = 0
				colvarAcumular1.AutoIncrement = False
				colvarAcumular1.IsNullable = True
				colvarAcumular1.IsPrimaryKey = False
				colvarAcumular1.IsForeignKey = False
				colvarAcumular1.IsReadOnly = False
				schemaTable.Columns.Add(colvarAcumular1)
				
				Dim colvarDescontar As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDescontar.ColumnName = "Descontar"
				' Boolean column; its property reads a null as False.
				colvarDescontar.DataType = DbType.Boolean
				colvarDescontar.MaxLength = 0
				colvarDescontar.AutoIncrement = False
				colvarDescontar.IsNullable = True
				colvarDescontar.IsPrimaryKey = False
				colvarDescontar.IsForeignKey = False
				colvarDescontar.IsReadOnly = False
				schemaTable.Columns.Add(colvarDescontar)
				
				Dim colvarValorFixo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarValorFixo.ColumnName = "ValorFixo"
				colvarValorFixo.DataType = DbType.Double
				colvarValorFixo.MaxLength = 0
				colvarValorFixo.AutoIncrement = False
				colvarValorFixo.IsNullable = True
				colvarValorFixo.IsPrimaryKey = False
				colvarValorFixo.IsForeignKey = False
				colvarValorFixo.IsReadOnly = False
				schemaTable.Columns.Add(colvarValorFixo)
				
				Dim colvarPrevMeses As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPrevMeses.ColumnName = "PrevMeses"
				' Int32 columns pair with Integer properties and read a null as 0.
				colvarPrevMeses.DataType = DbType.Int32
				colvarPrevMeses.MaxLength = 0
				colvarPrevMeses.AutoIncrement = False
				colvarPrevMeses.IsNullable = True
				colvarPrevMeses.IsPrimaryKey = False
				colvarPrevMeses.IsForeignKey = False
				colvarPrevMeses.IsReadOnly = False
				schemaTable.Columns.Add(colvarPrevMeses)
				
				Dim colvarPrevDias As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPrevDias.ColumnName = "PrevDias"
				colvarPrevDias.DataType = DbType.Int32
				colvarPrevDias.MaxLength = 0
				colvarPrevDias.AutoIncrement = False
				colvarPrevDias.IsNullable = True
				colvarPrevDias.IsPrimaryKey = False
				colvarPrevDias.IsForeignKey = False
				colvarPrevDias.IsReadOnly = False
				schemaTable.Columns.Add(colvarPrevDias)
				
				Dim colvarPrevTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPrevTotal.ColumnName = "PrevTotal"
				colvarPrevTotal.DataType = DbType.Double
				colvarPrevTotal.MaxLength = 0
				colvarPrevTotal.AutoIncrement = False
				colvarPrevTotal.IsNullable = True
				colvarPrevTotal.IsPrimaryKey = False
				colvarPrevTotal.IsForeignKey = False
				colvarPrevTotal.IsReadOnly = False
				schemaTable.Columns.Add(colvarPrevTotal)
				
				Dim colvarIndAnterior As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIndAnterior.ColumnName = "IndAnterior"
				colvarIndAnterior.DataType = DbType.Int32
				colvarIndAnterior.MaxLength = 0
				colvarIndAnterior.AutoIncrement = False
				colvarIndAnterior.IsNullable = True
				colvarIndAnterior.IsPrimaryKey = False
				colvarIndAnterior.IsForeignKey = False
				colvarIndAnterior.IsReadOnly = False
				schemaTable.Columns.Add(colvarIndAnterior)
				
				Dim colvarIndActual As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIndActual.ColumnName = "IndActual"
				colvarIndActual.DataType = DbType.Int32
				colvarIndActual.MaxLength = 0
				colvarIndActual.AutoIncrement = False
				colvarIndActual.IsNullable = True
				colvarIndActual.IsPrimaryKey = False
				colvarIndActual.IsForeignKey = False
				colvarIndActual.IsReadOnly = False
				schemaTable.Columns.Add(colvarIndActual)
				
				Dim colvarVencAnterior As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarVencAnterior.ColumnName = "VencAnterior"
				colvarVencAnterior.DataType = DbType.Double
				colvarVencAnterior.MaxLength = 0
				colvarVencAnterior.AutoIncrement = False
				colvarVencAnterior.IsNullable = True
				colvarVencAnterior.IsPrimaryKey = False
				colvarVencAnterior.IsForeignKey = False
				colvarVencAnterior.IsReadOnly = False
				schemaTable.Columns.Add(colvarVencAnterior)
				
				Dim colvarVencActual As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarVencActual.ColumnName = "VencActual"
				colvarVencActual.DataType = DbType.Double
				colvarVencActual.MaxLength = 0
				colvarVencActual.AutoIncrement = False
				colvarVencActual.IsNullable = True
				colvarVencActual.IsPrimaryKey = False
				colvarVencActual.IsForeignKey = False
				colvarVencActual.IsReadOnly = False
				schemaTable.Columns.Add(colvarVencActual)
				
				Dim colvarVencDif As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarVencDif.ColumnName = "VencDif"
				colvarVencDif.DataType = DbType.Double
				colvarVencDif.MaxLength = 0
				colvarVencDif.AutoIncrement = False
				colvarVencDif.IsNullable = True
				colvarVencDif.IsPrimaryKey = False
				colvarVencDif.IsForeignKey = False
				colvarVencDif.IsReadOnly = False
				schemaTable.Columns.Add(colvarVencDif)
				
				Dim colvarIndMeses As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIndMeses.ColumnName = "IndMeses"
				colvarIndMeses.DataType = DbType.Int32
				colvarIndMeses.MaxLength = 0
				colvarIndMeses.AutoIncrement = False
				colvarIndMeses.IsNullable = True
				colvarIndMeses.IsPrimaryKey = False
				colvarIndMeses.IsForeignKey = False
				colvarIndMeses.IsReadOnly = False
				schemaTable.Columns.Add(colvarIndMeses)
				
				Dim colvarIndDias As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIndDias.ColumnName = "IndDias"
				colvarIndDias.DataType = DbType.Int32
				colvarIndDias.MaxLength = 0
				colvarIndDias.AutoIncrement = False
				colvarIndDias.IsNullable = True
				colvarIndDias.IsPrimaryKey = False
				colvarIndDias.IsForeignKey = False
				colvarIndDias.IsReadOnly = False
				schemaTable.Columns.Add(colvarIndDias)
				
				Dim colvarIndTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIndTotal.ColumnName = "IndTotal"
				colvarIndTotal.DataType = DbType.Double
				colvarIndTotal.MaxLength = 0
				colvarIndTotal.AutoIncrement = False
				colvarIndTotal.IsNullable = True
				colvarIndTotal.IsPrimaryKey = False
				colvarIndTotal.IsForeignKey = False
				colvarIndTotal.IsReadOnly = False
				schemaTable.Columns.Add(colvarIndTotal)
				
				Dim colvarInd100Anterior As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarInd100Anterior.ColumnName = "Ind100Anterior"
				colvarInd100Anterior.DataType = DbType.Double
				colvarInd100Anterior.MaxLength = 0
				colvarInd100Anterior.AutoIncrement = False
				colvarInd100Anterior.IsNullable = True
				colvarInd100Anterior.IsPrimaryKey = False
				colvarInd100Anterior.IsForeignKey = False
				colvarInd100Anterior.IsReadOnly = False
				schemaTable.Columns.Add(colvarInd100Anterior)
				
				Dim colvarInd100Actual As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarInd100Actual.ColumnName = "Ind100Actual"
				colvarInd100Actual.DataType = DbType.Double
				colvarInd100Actual.MaxLength = 0
				colvarInd100Actual.AutoIncrement = False
				colvarInd100Actual.IsNullable = True
				colvarInd100Actual.IsPrimaryKey = False
				colvarInd100Actual.IsForeignKey = False
				colvarInd100Actual.IsReadOnly = False
				schemaTable.Columns.Add(colvarInd100Actual)
				
				Dim colvarInd100Meses As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarInd100Meses.ColumnName = "Ind100Meses"
				colvarInd100Meses.DataType = DbType.Int32
				colvarInd100Meses.MaxLength = 0
				colvarInd100Meses.AutoIncrement = False
				colvarInd100Meses.IsNullable = True
				colvarInd100Meses.IsPrimaryKey = False
				colvarInd100Meses.IsForeignKey = False
				colvarInd100Meses.IsReadOnly = False
				schemaTable.Columns.Add(colvarInd100Meses)
				
				Dim colvarInd100Dias As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarInd100Dias.ColumnName = "Ind100Dias"
				colvarInd100Dias.DataType = DbType.Int32
				colvarInd100Dias.MaxLength = 0
				colvarInd100Dias.AutoIncrement = False
				colvarInd100Dias.IsNullable = True
				colvarInd100Dias.IsPrimaryKey = False
				colvarInd100Dias.IsForeignKey = False
				colvarInd100Dias.IsReadOnly = False
				schemaTable.Columns.Add(colvarInd100Dias)
				
				Dim colvarInd100Total As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarInd100Total.ColumnName = "Ind100Total"
				colvarInd100Total.DataType = DbType.Double
				colvarInd100Total.MaxLength = 0
				colvarInd100Total.AutoIncrement = False
				colvarInd100Total.IsNullable = True
				colvarInd100Total.IsPrimaryKey = False
				colvarInd100Total.IsForeignKey = False
				colvarInd100Total.IsReadOnly = False
				schemaTable.Columns.Add(colvarInd100Total)
				
				' Acumular2 sits between the Ind100 block and the R-suffixed block; the three
				' Acumular columns are spread across the table at indexes 4, 23 and 37.
				Dim colvarAcumular2 As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAcumular2.ColumnName = "Acumular2"
				colvarAcumular2.DataType = DbType.Double
				colvarAcumular2.MaxLength = 0
				colvarAcumular2.AutoIncrement = False
				colvarAcumular2.IsNullable = True
				colvarAcumular2.IsPrimaryKey = False
				colvarAcumular2.IsForeignKey = False
				colvarAcumular2.IsReadOnly = False
				schemaTable.Columns.Add(colvarAcumular2)
				
				Dim colvarDescontarR As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' From here through IndTotalR the columns repeat the Descontar through IndTotal
				' run name for name with an R suffix and type for type; no R counterpart of the
				' Ind100 columns exists.
				colvarDescontarR.ColumnName = "DescontarR"
				colvarDescontarR.DataType = DbType.Boolean
				colvarDescontarR.MaxLength = 0
				colvarDescontarR.AutoIncrement = False
				colvarDescontarR.IsNullable = True
				colvarDescontarR.IsPrimaryKey = False
				colvarDescontarR.IsForeignKey = False
				colvarDescontarR.IsReadOnly = False
				schemaTable.Columns.Add(colvarDescontarR)
				
				Dim colvarValorFixoR As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarValorFixoR.ColumnName = "ValorFixoR"
				colvarValorFixoR.DataType = DbType.Double
				colvarValorFixoR.MaxLength = 0
				colvarValorFixoR.AutoIncrement = False
				colvarValorFixoR.IsNullable = True
				colvarValorFixoR.IsPrimaryKey = False
				colvarValorFixoR.IsForeignKey = False
				colvarValorFixoR.IsReadOnly = False
				schemaTable.Columns.Add(colvarValorFixoR)
				
				Dim colvarPrevMesesR As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPrevMesesR.ColumnName = "PrevMesesR"
				colvarPrevMesesR.DataType = DbType.Int32
				colvarPrevMesesR.MaxLength = 0
				colvarPrevMesesR.AutoIncrement = False
				colvarPrevMesesR.IsNullable = True
				colvarPrevMesesR.IsPrimaryKey = False
				colvarPrevMesesR.IsForeignKey = False
				colvarPrevMesesR.IsReadOnly = False
				schemaTable.Columns.Add(colvarPrevMesesR)
				
				Dim colvarPrevDiasR As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPrevDiasR.ColumnName = "PrevDiasR"
				colvarPrevDiasR.DataType = DbType.Int32
				colvarPrevDiasR.MaxLength = 0
				colvarPrevDiasR.AutoIncrement = False
				colvarPrevDiasR.IsNullable = True
				colvarPrevDiasR.IsPrimaryKey = False
				colvarPrevDiasR.IsForeignKey = False
				colvarPrevDiasR.IsReadOnly = False
				schemaTable.Columns.Add(colvarPrevDiasR)
				
				Dim colvarPrevTotalR As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPrevTotalR.ColumnName = "PrevTotalR"
				colvarPrevTotalR.DataType = DbType.Double
				colvarPrevTotalR.MaxLength = 0
				colvarPrevTotalR.AutoIncrement = False
				colvarPrevTotalR.IsNullable = True
				colvarPrevTotalR.IsPrimaryKey = False
				colvarPrevTotalR.IsForeignKey = False
				colvarPrevTotalR.IsReadOnly = False
				schemaTable.Columns.Add(colvarPrevTotalR)
				
				Dim colvarIndAnteriorR As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIndAnteriorR.ColumnName = "IndAnteriorR"
				colvarIndAnteriorR.DataType = DbType.Int32
				colvarIndAnteriorR.MaxLength = 0
				colvarIndAnteriorR.AutoIncrement = False
				colvarIndAnteriorR.IsNullable = True
				colvarIndAnteriorR.IsPrimaryKey = False
				colvarIndAnteriorR.IsForeignKey = False
				colvarIndAnteriorR.IsReadOnly = False
				schemaTable.Columns.Add(colvarIndAnteriorR)
				
				Dim colvarIndActualR As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIndActualR.ColumnName = "IndActualR"
				colvarIndActualR.DataType = DbType.Int32
				colvarIndActualR.MaxLength = 0
				colvarIndActualR.AutoIncrement = False
				colvarIndActualR.IsNullable = True
				colvarIndActualR.IsPrimaryKey = False
				colvarIndActualR.IsForeignKey = False
				colvarIndActualR.IsReadOnly = False
				schemaTable.Columns.Add(colvarIndActualR)
				
				Dim colvarVencAnteriorR As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarVencAnteriorR.ColumnName = "VencAnteriorR"
				colvarVencAnteriorR.DataType = DbType.Double
				colvarVencAnteriorR.MaxLength = 0
				colvarVencAnteriorR.AutoIncrement = False
				colvarVencAnteriorR.IsNullable = True
				colvarVencAnteriorR.IsPrimaryKey = False
				colvarVencAnteriorR.IsForeignKey = False
				colvarVencAnteriorR.IsReadOnly = False
				schemaTable.Columns.Add(colvarVencAnteriorR)
				
				Dim colvarVencActualR As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarVencActualR.ColumnName = "VencActualR"
				colvarVencActualR.DataType = DbType.Double
				colvarVencActualR.MaxLength = 0
				colvarVencActualR.AutoIncrement = False
				colvarVencActualR.IsNullable = True
				colvarVencActualR.IsPrimaryKey = False
				colvarVencActualR.IsForeignKey = False
				colvarVencActualR.IsReadOnly = False
				schemaTable.Columns.Add(colvarVencActualR)
				
				Dim colvarVencDifR As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarVencDifR.ColumnName = "VencDifR"
				colvarVencDifR.DataType = DbType.Double
				colvarVencDifR.MaxLength = 0
				colvarVencDifR.AutoIncrement = False
				colvarVencDifR.IsNullable = True
				colvarVencDifR.IsPrimaryKey = False
				colvarVencDifR.IsForeignKey = False
				colvarVencDifR.IsReadOnly = False
				schemaTable.Columns.Add(colvarVencDifR)
				
				Dim colvarIndMesesR As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIndMesesR.ColumnName = "IndMesesR"
				colvarIndMesesR.DataType = DbType.Int32
				colvarIndMesesR.MaxLength = 0
				colvarIndMesesR.AutoIncrement = False
				colvarIndMesesR.IsNullable = True
				colvarIndMesesR.IsPrimaryKey = False
				colvarIndMesesR.IsForeignKey = False
				colvarIndMesesR.IsReadOnly = False
				schemaTable.Columns.Add(colvarIndMesesR)
				
				Dim colvarIndDiasR As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIndDiasR.ColumnName = "IndDiasR"
				colvarIndDiasR.DataType = DbType.Int32
				colvarIndDiasR.MaxLength = 0
				colvarIndDiasR.AutoIncrement = False
				colvarIndDiasR.IsNullable = True
				colvarIndDiasR.IsPrimaryKey = False
				colvarIndDiasR.IsForeignKey = False
				colvarIndDiasR.IsReadOnly = False
				schemaTable.Columns.Add(colvarIndDiasR)
				
				Dim colvarIndTotalR As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIndTotalR.ColumnName = "IndTotalR"
				colvarIndTotalR.DataType = DbType.Double
				colvarIndTotalR.MaxLength = 0
				colvarIndTotalR.AutoIncrement = False
				colvarIndTotalR.IsNullable = True
				colvarIndTotalR.IsPrimaryKey = False
				colvarIndTotalR.IsForeignKey = False
				colvarIndTotalR.IsReadOnly = False
				schemaTable.Columns.Add(colvarIndTotalR)
				
				Dim colvarAcumular3 As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAcumular3.ColumnName = "Acumular3"
				colvarAcumular3.DataType = DbType.Double
				colvarAcumular3.MaxLength = 0
				colvarAcumular3.AutoIncrement = False
				colvarAcumular3.IsNullable = True
				colvarAcumular3.IsPrimaryKey = False
				colvarAcumular3.IsForeignKey = False
				colvarAcumular3.IsReadOnly = False
				schemaTable.Columns.Add(colvarAcumular3)
				
				Dim colvarVencBase As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' VencBase, at index 38, is the last of the numeric columns; the six audit columns
				' follow it.
				colvarVencBase.ColumnName = "VencBase"
				colvarVencBase.DataType = DbType.Double
				colvarVencBase.MaxLength = 0
				colvarVencBase.AutoIncrement = False
				colvarVencBase.IsNullable = True
				colvarVencBase.IsPrimaryKey = False
				colvarVencBase.IsForeignKey = False
				colvarVencBase.IsReadOnly = False
				schemaTable.Columns.Add(colvarVencBase)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' The audit block pairs a DateTime with an AnsiString for each action: CreatedOn
				' with CreatedBy, ModifiedOn with ModifiedBy, DeletedOn with DeletedBy.
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				' The three By columns are the only text columns: AnsiString, which is
				' non-Unicode, with a schema length of 100; the string properties do no length
				' check of their own.
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 100
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 100
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 100
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarDeletedBy)
				
				' Stored before registration, so BaseSchema is already complete when the provider
				' receives the table; it is the same table object that Schema returns from now on.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencRemun1", schemaTable)
			End If
		End Sub
		
		''' <summary>
		''' Returns a new Query over this table on each call, going through Schema so the table is
		''' built first if nothing else has done it; the caller adds conditions and runs it.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' ID is read as a plain Integer with no null fallback and has no HasValue companion,
		''' matching its non-nullable schema entry; Update writes it to pick the row to overwrite.
		''' </summary>
		<XmlAttribute("Id")> _
		Public Property Id() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Id)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Id, value)
			End Set
		End Property
		
		''' <summary>
		''' XmlAttribute writes this value into XML as an attribute named after the column; since
		''' the getter turns null into 0, a null IDVencimento is serialized as 0.
		''' </summary>
		<XmlAttribute("IDVencimento")> _
		Public Property IDVencimento() As Integer
			Get
				' Read through a Nullable so a database null does not fail the conversion.
				' Example: a stored null and a stored 0 both return 0 here, so only
				' IDVencimentoHasValue tells them apart.
				Dim colVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDVencimento)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' Always stores a real number; assigning 0 stores 0, not null. Clearing the column
				' goes through IDVencimentoHasValue instead.
				SetColumnValue(Columns.IDVencimento, value)
			End Set
		End Property
		
		''' <summary>
		''' XmlIgnore keeps this flag out of serialized XML, so the null state of the column is lost
		''' there; after a serialize and deserialize round trip a null comes back as a stored 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property IDVencimentoHasValue() As Boolean
			Get
				' True exactly when the stored value is not null, whatever the Integer getter
				' shows.
				If Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDVencimento) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDVencimento)
				' Setting False stores Nothing. Setting True only fills a null with 0 and leaves
				' an existing value alone: with 7 stored it stays 7, with null it becomes 0.
				If Not value Then
					SetColumnValue(Columns.IDVencimento, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.IDVencimento, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Int32 at schema index 2, handled exactly like IDVencimento: null reads as 0 and
		''' the HasValue companion reports or sets the null state.
		''' </summary>
		<XmlAttribute("IDAbono")> _
		Public Property IDAbono() As Integer
			Get
				Dim colVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDAbono)
				' No stored value yields 0, which cannot be told from a real 0 without
				' IDAbonoHasValue.
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IDAbono, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property IDAbonoHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDAbono) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDAbono)
				' Clearing stores Nothing; afterwards IDAbono still reads 0 while this flag reads
				' False.
				If Not value Then
					SetColumnValue(Columns.IDAbono, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.IDAbono, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Int32 at schema index 3; callers that need to know whether the column was ever
		''' set should read IDFuncionarioHasValue rather than compare the value with 0.
		''' </summary>
		<XmlAttribute("IDFuncionario")> _
		Public Property IDFuncionario() As Integer
			Get
				Dim colVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFuncionario)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IDFuncionario, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property IDFuncionarioHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFuncionario) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFuncionario)
				If Not value Then
					SetColumnValue(Columns.IDFuncionario, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					' Marking the column as present while it is null writes 0, which is then saved
					' as a real value on the next Save.
					SetColumnValue(Columns.IDFuncionario, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 4, the first of the three Acumular columns.
		''' </summary>
		<XmlAttribute("Acumular1")> _
		Public Property Acumular1() As Double
			Get
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Acumular1)
				' A null reads as 0, that is 0.0 as a Double; a stored 0.0 reads the same.
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Acumular1, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Acumular1HasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.Acumular1) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.Acumular1)
				If Not value Then
					' Example: with Acumular1 at 2.5, setting the flag True leaves 2.5 untouched,
					' while setting it False stores Nothing so the getter falls back to 0.
					SetColumnValue(Columns.Acumular1, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.Acumular1, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Boolean at schema index 5; the column can hold three states (null, False, True)
		''' but the getter shows only two.
		''' </summary>
		<XmlAttribute("Descontar")> _
		Public Property Descontar() As Boolean
			Get
				Dim colVal As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Descontar)
				' Null reads as False, so a row never set reads the same as one explicitly set to
				' False; DescontarHasValue separates them.
				If Not colVal.HasValue Then
					Return False
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Descontar, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DescontarHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Descontar) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Boolean) = Me.GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Descontar)
				If Not value Then
					SetColumnValue(Columns.Descontar, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					' For this Boolean column the fill value is False rather than 0, so marking a
					' null as present stores False.
					SetColumnValue(Columns.Descontar, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 6, following the same pattern as Acumular1.
		''' </summary>
		<XmlAttribute("ValorFixo")> _
		Public Property ValorFixo() As Double
			Get
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixo)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorFixo, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorFixoHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixo) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixo)
				If Not value Then
					' Example: with ValorFixo holding 150.0, setting ValorFixoHasValue to False
					' stores Nothing; ValorFixo then reads 0 and the flag reads False.
					SetColumnValue(Columns.ValorFixo, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.ValorFixo, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Int32 at schema index 7, first of the PrevMeses, PrevDias, PrevTotal trio; that
		''' Integer, Integer, Double layout recurs in the Ind, Ind100 and R-suffixed groups.
		''' </summary>
		<XmlAttribute("PrevMeses")> _
		Public Property PrevMeses() As Integer
			Get
				Dim colVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.PrevMeses)
				' Nothing in this class ties PrevMeses to PrevDias or PrevTotal; each is stored
				' and read on its own, so any consistency between them is up to the caller.
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.PrevMeses, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property PrevMesesHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.PrevMeses) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.PrevMeses)
				If Not value Then
					SetColumnValue(Columns.PrevMeses, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.PrevMeses, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Int32 at schema index 8.
		''' </summary>
		<XmlAttribute("PrevDias")> _
		Public Property PrevDias() As Integer
			Get
				Dim colVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.PrevDias)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.PrevDias, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property PrevDiasHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.PrevDias) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				' Reading colVal before deciding means this setter never overwrites a PrevDias
				' that already has a value, whatever that value is.
				Dim colVal As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.PrevDias)
				If Not value Then
					SetColumnValue(Columns.PrevDias, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.PrevDias, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 9; stored as given, not computed from PrevMeses or
		''' PrevDias here.
		''' </summary>
		<XmlAttribute("PrevTotal")> _
		Public Property PrevTotal() As Double
			Get
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.PrevTotal)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.PrevTotal, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property PrevTotalHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.PrevTotal) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				' Clearing PrevTotal leaves PrevMeses and PrevDias as they are; each column's null
				' state is independent.
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.PrevTotal)
				If Not value Then
					SetColumnValue(Columns.PrevTotal, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.PrevTotal, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Int32 at schema index 10, while VencAnterior, which shares its suffix, is a
		''' Double.
		''' </summary>
		<XmlAttribute("IndAnterior")> _
		Public Property IndAnterior() As Integer
			Get
				Dim colVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndAnterior)
				' Null gives 0 here as in every Integer column of this class.
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IndAnterior, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property IndAnteriorHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndAnterior) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndAnterior)
				If Not value Then
					SetColumnValue(Columns.IndAnterior, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.IndAnterior, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Int32 at schema index 11.
		''' </summary>
		<XmlAttribute("IndActual")> _
		Public Property IndActual() As Integer
			Get
				Dim colVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndActual)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IndActual, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property IndActualHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndActual) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				' Same three outcomes as the other HasValue setters: False clears, True fills a
				' null with 0, True on an existing value does nothing.
				Dim colVal As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndActual)
				If Not value Then
					SetColumnValue(Columns.IndActual, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.IndActual, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 12.
		''' </summary>
		<XmlAttribute("VencAnterior")> _
		Public Property VencAnterior() As Double
			Get
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencAnterior)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.VencAnterior, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property VencAnteriorHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.VencAnterior) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.VencAnterior)
				If Not value Then
					SetColumnValue(Columns.VencAnterior, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.VencAnterior, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 13.
		''' </summary>
		<XmlAttribute("VencActual")> _
		Public Property VencActual() As Double
			Get
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencActual)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.VencActual, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property VencActualHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.VencActual) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.VencActual)
				If Not value Then
					SetColumnValue(Columns.VencActual, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.VencActual, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 14; nothing in this class derives it from VencAnterior
		''' and VencActual, so it holds only what was last written or loaded.
		''' </summary>
		<XmlAttribute("VencDif")> _
		Public Property VencDif() As Double
			Get
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencDif)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.VencDif, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property VencDifHasValue() As Boolean
			Get
				' Lets code distinguish a VencDif that was never filled from one that was written
				' as 0.
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.VencDif) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.VencDif)
				If Not value Then
					SetColumnValue(Columns.VencDif, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.VencDif, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Int32 at schema index 15, first of the Ind trio.
		''' </summary>
		<XmlAttribute("IndMeses")> _
		Public Property IndMeses() As Integer
			Get
				Dim colVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndMeses)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IndMeses, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property IndMesesHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndMeses) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndMeses)
				If Not value Then
					SetColumnValue(Columns.IndMeses, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.IndMeses, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Int32 at schema index 16.
		''' </summary>
		<XmlAttribute("IndDias")> _
		Public Property IndDias() As Integer
			Get
				Dim colVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndDias)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IndDias, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property IndDiasHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndDias) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndDias)
				If Not value Then
					SetColumnValue(Columns.IndDias, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.IndDias, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 17; like PrevTotal it is stored independently of its
		''' Meses and Dias neighbours.
		''' </summary>
		<XmlAttribute("IndTotal")> _
		Public Property IndTotal() As Double
			Get
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.IndTotal)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.IndTotal, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property IndTotalHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.IndTotal) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.IndTotal)
				If Not value Then
					SetColumnValue(Columns.IndTotal, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.IndTotal, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 18; unlike IndAnterior, which is an Int32, the Ind100
		''' Anterior and Actual columns are Doubles.
		''' </summary>
		<XmlAttribute("Ind100Anterior")> _
		Public Property Ind100Anterior() As Double
			Get
				' A null reads as 0, so a missing Ind100Anterior and a stored 0.0 look alike to
				' callers that skip Ind100AnteriorHasValue.
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Ind100Anterior)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Ind100Anterior, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Ind100AnteriorHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.Ind100Anterior) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.Ind100Anterior)
				If Not value Then
					SetColumnValue(Columns.Ind100Anterior, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.Ind100Anterior, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 19.
		''' </summary>
		<XmlAttribute("Ind100Actual")> _
		Public Property Ind100Actual() As Double
			Get
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Ind100Actual)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Ind100Actual, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Ind100ActualHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.Ind100Actual) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.Ind100Actual)
				If Not value Then
					SetColumnValue(Columns.Ind100Actual, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.Ind100Actual, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Int32 at schema index 20.
		''' </summary>
		<XmlAttribute("Ind100Meses")> _
		Public Property Ind100Meses() As Integer
			Get
				Dim colVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ind100Meses)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Ind100Meses, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Ind100MesesHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ind100Meses) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ind100Meses)
				If Not value Then
					SetColumnValue(Columns.Ind100Meses, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.Ind100Meses, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Int32 at schema index 21.
		''' </summary>
		<XmlAttribute("Ind100Dias")> _
		Public Property Ind100Dias() As Integer
			Get
				Dim colVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ind100Dias)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Ind100Dias, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Ind100DiasHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ind100Dias) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ind100Dias)
				If Not value Then
					SetColumnValue(Columns.Ind100Dias, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.Ind100Dias, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 22, the last of the Ind100 block.
		''' </summary>
		<XmlAttribute("Ind100Total")> _
		Public Property Ind100Total() As Double
			Get
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Ind100Total)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Ind100Total, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Ind100TotalHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.Ind100Total) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.Ind100Total)
				If Not value Then
					SetColumnValue(Columns.Ind100Total, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.Ind100Total, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 23, the middle Acumular column.
		''' </summary>
		<XmlAttribute("Acumular2")> _
		Public Property Acumular2() As Double
			Get
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Acumular2)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Acumular2, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Acumular2HasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.Acumular2) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.Acumular2)
				If Not value Then
					SetColumnValue(Columns.Acumular2, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.Acumular2, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Boolean at schema index 24, the R twin of Descontar with the same null-as-False
		''' reading.
		''' </summary>
		<XmlAttribute("DescontarR")> _
		Public Property DescontarR() As Boolean
			Get
				Dim colVal As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.DescontarR)
				If Not colVal.HasValue Then
					Return False
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.DescontarR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DescontarRHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Boolean))(Columns.DescontarR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Boolean) = Me.GetColumnValue(Of System.Nullable(Of Boolean))(Columns.DescontarR)
				If Not value Then
					SetColumnValue(Columns.DescontarR, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					' Fills a null with False, matching Descontar; a True already stored is kept.
					SetColumnValue(Columns.DescontarR, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 25.
		''' </summary>
		<XmlAttribute("ValorFixoR")> _
		Public Property ValorFixoR() As Double
			Get
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixoR)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorFixoR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorFixoRHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixoR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixoR)
				If Not value Then
					SetColumnValue(Columns.ValorFixoR, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.ValorFixoR, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Int32 at schema index 26, first of the R-suffixed Prev trio.
		''' </summary>
		<XmlAttribute("PrevMesesR")> _
		Public Property PrevMesesR() As Integer
			Get
				Dim colVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.PrevMesesR)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.PrevMesesR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property PrevMesesRHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.PrevMesesR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.PrevMesesR)
				If Not value Then
					SetColumnValue(Columns.PrevMesesR, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.PrevMesesR, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Int32 at schema index 27.
		''' </summary>
		<XmlAttribute("PrevDiasR")> _
		Public Property PrevDiasR() As Integer
			Get
				Dim colVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.PrevDiasR)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.PrevDiasR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property PrevDiasRHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.PrevDiasR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.PrevDiasR)
				If Not value Then
					SetColumnValue(Columns.PrevDiasR, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.PrevDiasR, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 28.
		''' </summary>
		<XmlAttribute("PrevTotalR")> _
		Public Property PrevTotalR() As Double
			Get
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.PrevTotalR)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.PrevTotalR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property PrevTotalRHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.PrevTotalR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.PrevTotalR)
				If Not value Then
					SetColumnValue(Columns.PrevTotalR, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.PrevTotalR, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Int32 at schema index 29.
		''' </summary>
		<XmlAttribute("IndAnteriorR")> _
		Public Property IndAnteriorR() As Integer
			Get
				Dim colVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndAnteriorR)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IndAnteriorR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property IndAnteriorRHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndAnteriorR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndAnteriorR)
				If Not value Then
					SetColumnValue(Columns.IndAnteriorR, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.IndAnteriorR, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Int32 at schema index 30.
		''' </summary>
		<XmlAttribute("IndActualR")> _
		Public Property IndActualR() As Integer
			Get
				Dim colVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndActualR)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IndActualR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property IndActualRHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndActualR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndActualR)
				If Not value Then
					SetColumnValue(Columns.IndActualR, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.IndActualR, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 31.
		''' </summary>
		<XmlAttribute("VencAnteriorR")> _
		Public Property VencAnteriorR() As Double
			Get
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencAnteriorR)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.VencAnteriorR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property VencAnteriorRHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.VencAnteriorR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.VencAnteriorR)
				If Not value Then
					SetColumnValue(Columns.VencAnteriorR, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.VencAnteriorR, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 32.
		''' </summary>
		<XmlAttribute("VencActualR")> _
		Public Property VencActualR() As Double
			Get
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencActualR)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.VencActualR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property VencActualRHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.VencActualR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.VencActualR)
				If Not value Then
					SetColumnValue(Columns.VencActualR, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.VencActualR, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 33; like VencDif it is stored, not computed.
		''' </summary>
		<XmlAttribute("VencDifR")> _
		Public Property VencDifR() As Double
			Get
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencDifR)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.VencDifR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property VencDifRHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.VencDifR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.VencDifR)
				If Not value Then
					SetColumnValue(Columns.VencDifR, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.VencDifR, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Int32 at schema index 34.
		''' </summary>
		<XmlAttribute("IndMesesR")> _
		Public Property IndMesesR() As Integer
			Get
				Dim colVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndMesesR)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IndMesesR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property IndMesesRHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndMesesR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndMesesR)
				If Not value Then
					SetColumnValue(Columns.IndMesesR, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.IndMesesR, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Int32 at schema index 35.
		''' </summary>
		<XmlAttribute("IndDiasR")> _
		Public Property IndDiasR() As Integer
			Get
				Dim colVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndDiasR)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IndDiasR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property IndDiasRHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndDiasR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Integer) = Me.GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndDiasR)
				If Not value Then
					SetColumnValue(Columns.IndDiasR, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.IndDiasR, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 36, the last column of the R-suffixed run.
		''' </summary>
		<XmlAttribute("IndTotalR")> _
		Public Property IndTotalR() As Double
			Get
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.IndTotalR)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.IndTotalR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property IndTotalRHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.IndTotalR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.IndTotalR)
				If Not value Then
					SetColumnValue(Columns.IndTotalR, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.IndTotalR, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 37, the third Acumular column.
		''' </summary>
		<XmlAttribute("Acumular3")> _
		Public Property Acumular3() As Double
			Get
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Acumular3)
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Acumular3, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Acumular3HasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.Acumular3) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.Acumular3)
				If Not value Then
					SetColumnValue(Columns.Acumular3, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.Acumular3, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable Double at schema index 38.
		''' </summary>
		<XmlAttribute("VencBase")> _
		Public Property VencBase() As Double
			Get
				Dim colVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencBase)
				' Null reads as 0 like every other Double column of this class.
				If Not colVal.HasValue Then
					Return 0
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.VencBase, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property VencBaseHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.VencBase) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of Double) = Me.GetColumnValue(Of System.Nullable(Of Double))(Columns.VencBase)
				If Not value Then
					SetColumnValue(Columns.VencBase, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.VencBase, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Nullable DateTime at schema index 39.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' A null reads as the fixed sentinel DateTime constructed below rather than
				' DateTime.MinValue; CreatedOnHasValue is the dependable way to detect a missing
				' value.
				Dim colVal As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				If Not colVal.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of DateTime) = Me.GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					' Filling a null writes the same sentinel DateTime the getter returns, so
					' after this the getter output is unchanged but the value is now really
					' stored.
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' String column at schema index 40 with no HasValue companion: a null comes back as
		''' Nothing rather than a fallback string.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		''' <summary>
		''' Nullable DateTime at schema index 41, with the same sentinel fallback as CreatedOn.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim colVal As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not colVal.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim colVal As System.Nullable(Of DateTime) = Me.GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' String column at schema index 42; Nothing stands for a null.
		''' </summary>
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		''' <summary>
		''' Nullable DateTime at schema index 43, with the same sentinel fallback as CreatedOn.
		''' </summary>
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
				Dim colVal As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
				If Not colVal.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return colVal.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				If Me.GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				' A DeletedOn that was never written stays null until this is set True or a date
				' is assigned; the getter's sentinel alone does not store anything.
				Dim colVal As System.Nullable(Of DateTime) = Me.GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
				If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf (value And colVal Is Nothing) Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' String column at schema index 44, the last column in the schema.
		''' </summary>
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
		
		#End Region
		
		
		#Region "Inserting"
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Overloads Shared Sub Insert(varIDVencimento As Integer, varIDAbono As Integer, varIDFuncionario As Integer, varAcumular1 As Double, varDescontar As Boolean, varValorFixo As Double, varPrevMeses As Integer, varPrevDias As Integer, varPrevTotal As Double, varIndAnterior As Integer, varIndActual As Integer, varVencAnterior As Double, varVencActual As Double, varVencDif As Double, varIndMeses As Integer, varIndDias As Integer, varIndTotal As Double, varInd100Anterior As Double, varInd100Actual As Double, varInd100Meses As Integer, varInd100Dias As Integer, varInd100Total As Double, varAcumular2 As Double, varDescontarR As Boolean, varValorFixoR As Double, varPrevMesesR As Integer, varPrevDiasR As Integer, varPrevTotalR As Double, varIndAnteriorR As Integer, varIndActualR As Integer, varVencAnteriorR As Double, varVencActualR As Double, varVencDifR As Double, varIndMesesR As Integer, varIndDiasR As Integer, varIndTotalR As Double, varAcumular3 As Double, varVencBase As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
			' Starts from a new instance, so defaults are applied and the row is marked new; every
			' assignment below then overwrites them. ID is not set because the database assigns
			' it.
			Dim item As New VencRemun1()
			
			' Each numeric, Boolean and DateTime argument is a non-nullable value written through
			' the typed setters, so a row created here never has those columns null; only the
			' three string columns can end up null, by passing Nothing.
			item.IDVencimento = varIDVencimento
			
			item.IDAbono = varIDAbono
			
			item.IDFuncionario = varIDFuncionario
			
			item.Acumular1 = varAcumular1
			
			' Stored as True or False; Insert offers no way to leave Descontar null.
			item.Descontar = varDescontar
			
			item.ValorFixo = varValorFixo
			
			item.PrevMeses = varPrevMeses
			
			item.PrevDias = varPrevDias
			
			item.PrevTotal = varPrevTotal
			
			item.IndAnterior = varIndAnterior
			
			item.IndActual = varIndActual
			
			item.VencAnterior = varVencAnterior
			
			item.VencActual = varVencActual
			
			item.VencDif = varVencDif
			
			item.IndMeses = varIndMeses
			
			item.IndDias = varIndDias
			
			item.IndTotal = varIndTotal
			
			item.Ind100Anterior = varInd100Anterior
			
			item.Ind100Actual = varInd100Actual
			
			item.Ind100Meses = varInd100Meses
			
			item.Ind100Dias = varInd100Dias
			
			item.Ind100Total = varInd100Total
			
			item.Acumular2 = varAcumular2
			
			item.DescontarR = varDescontarR
			
			item.ValorFixoR = varValorFixoR
			
			item.PrevMesesR = varPrevMesesR
			
			item.PrevDiasR = varPrevDiasR
			
			item.PrevTotalR = varPrevTotalR
			
			item.IndAnteriorR = varIndAnteriorR
			
			item.IndActualR = varIndActualR
			
			item.VencAnteriorR = varVencAnteriorR
			
			item.VencActualR = varVencActualR
			
			item.VencDifR = varVencDifR
			
			item.IndMesesR = varIndMesesR
			
			item.IndDiasR = varIndDiasR
			
			item.IndTotalR = varIndTotalR
			
			item.Acumular3 = varAcumular3
			
			item.VencBase = varVencBase
			
			' Stored exactly as passed; the getter's sentinel is not substituted for any value
			' here.
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
			' HttpContext.Current is Nothing outside an ASP.NET request, for example on a
			' background thread, so the thread's current principal supplies the name instead;
			' either way that name is passed to Save as the acting user.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Overloads Shared Sub Update(varId As Integer, varIDVencimento As Integer, varIDAbono As Integer, varIDFuncionario As Integer, varAcumular1 As Double, varDescontar As Boolean, varValorFixo As Double, varPrevMeses As Integer, varPrevDias As Integer, varPrevTotal As Double, varIndAnterior As Integer, varIndActual As Integer, varVencAnterior As Double, varVencActual As Double, varVencDif As Double, varIndMeses As Integer, varIndDias As Integer, varIndTotal As Double, varInd100Anterior As Double, varInd100Actual As Double, varInd100Meses As Integer, varInd100Dias As Integer, varInd100Total As Double, varAcumular2 As Double, varDescontarR As Boolean, varValorFixoR As Double, varPrevMesesR As Integer, varPrevDiasR As Integer, varPrevTotalR As Double, varIndAnteriorR As Integer, varIndActualR As Integer, varVencAnteriorR As Double, varVencActualR As Double, varVencDifR As Double, varIndMesesR As Integer, varIndDiasR As Integer, varIndTotalR As Double, varAcumular3 As Double, varVencBase As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
			' Builds the row entirely from the arguments without reading the database first, so
			' every column of the target row, audit columns included, is overwritten with what is
			' passed.
			Dim item As New VencRemun1()
			
			' Id selects which existing row the save will update.
			item.Id = varId
			
			item.IDVencimento = varIDVencimento
			
			item.IDAbono = varIDAbono
			
			item.IDFuncionario = varIDFuncionario
			
			item.Acumular1 = varAcumular1
			
			item.Descontar = varDescontar
			
			item.ValorFixo = varValorFixo
			
			item.PrevMeses = varPrevMeses
			
			item.PrevDias = varPrevDias
			
			item.PrevTotal = varPrevTotal
			
			item.IndAnterior = varIndAnterior
			
			item.IndActual = varIndActual
			
			item.VencAnterior = varVencAnterior
			
			item.VencActual = varVencActual
			
			item.VencDif = varVencDif
			
			item.IndMeses = varIndMeses
			
			item.IndDias = varIndDias
			
			item.IndTotal = varIndTotal
			
			item.Ind100Anterior = varInd100Anterior
			
			item.Ind100Actual = varInd100Actual
			
			item.Ind100Meses = varInd100Meses
			
			item.Ind100Dias = varInd100Dias
			
			item.Ind100Total = varInd100Total
			
			item.Acumular2 = varAcumular2
			
			item.DescontarR = varDescontarR
			
			item.ValorFixoR = varValorFixoR
			
			item.PrevMesesR = varPrevMesesR
			
			item.PrevDiasR = varPrevDiasR
			
			item.PrevTotalR = varPrevTotalR
			
			item.IndAnteriorR = varIndAnteriorR
			
			item.IndActualR = varIndActualR
			
			item.VencAnteriorR = varVencAnteriorR
			
			item.VencActualR = varVencActualR
			
			item.VencDifR = varVencDifR
			
			item.IndMesesR = varIndMesesR
			
			item.IndDiasR = varIndDiasR
			
			item.IndTotalR = varIndTotalR
			
			item.Acumular3 = varAcumular3
			
			item.VencBase = varVencBase
			
			' The audit values are written as passed, so callers must supply the current CreatedOn
			' and CreatedBy to keep them unchanged.
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
			' The constructor marked the instance new; setting IsNew to False makes Save update
			' the row with this ID. Without this line Save would insert a new row instead.
			item.IsNew = False
			
			' Chooses the acting user name the same way as Insert.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		
		#Region "Columns Struct"
		''' <summary>
		''' Positional accessor: index 0 is correct only because ID is the first column added in
		''' GetTableSchema. Going through Schema builds the table if needed.
		''' </summary>
		Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
			Get
				' Index 1, since IDVencimento is the second column added.
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property IDAbonoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Acumular1Column() As TableSchema.TableColumn
			Get
				' Index 4: Acumular1 is the fifth column added, after ID and the three ID-prefixed
				' columns.
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property DescontarColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property PrevMesesColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property PrevDiasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property PrevTotalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property IndAnteriorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property IndActualColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property VencAnteriorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property VencActualColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property VencDifColumn() As TableSchema.TableColumn
			Get
				' Index 14: VencDif is the fifteenth column added.
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property IndMesesColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property IndDiasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property IndTotalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property Ind100AnteriorColumn() As TableSchema.TableColumn
			Get
				' Index 18 opens the Ind100 block, which runs to index 22.
				Return Schema.Columns(18)
			End Get
		End Property
		
		Public Shared ReadOnly Property Ind100ActualColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		
		Public Shared ReadOnly Property Ind100MesesColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Ind100DiasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(21)
			End Get
		End Property
		
		Public Shared ReadOnly Property Ind100TotalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(22)
			End Get
		End Property
		
		Public Shared ReadOnly Property Acumular2Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(23)
			End Get
		End Property
		
		Public Shared ReadOnly Property DescontarRColumn() As TableSchema.TableColumn
			Get
				' Index 24: DescontarR is the twenty-fifth column added and opens the R-suffixed
				' run that ends at index 36.
				Return Schema.Columns(24)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorFixoRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(25)
			End Get
		End Property
		
		Public Shared ReadOnly Property PrevMesesRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(26)
			End Get
		End Property
		
		Public Shared ReadOnly Property PrevDiasRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(27)
			End Get
		End Property
		
		Public Shared ReadOnly Property PrevTotalRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(28)
			End Get
		End Property
		
		Public Shared ReadOnly Property IndAnteriorRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(29)
			End Get
		End Property
		
		Public Shared ReadOnly Property IndActualRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(30)
			End Get
		End Property
		
		Public Shared ReadOnly Property VencAnteriorRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(31)
			End Get
		End Property
		
		Public Shared ReadOnly Property VencActualRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(32)
			End Get
		End Property
		
		Public Shared ReadOnly Property VencDifRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(33)
			End Get
		End Property
		
		Public Shared ReadOnly Property IndMesesRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(34)
			End Get
		End Property
		
		Public Shared ReadOnly Property IndDiasRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(35)
			End Get
		End Property
		
		Public Shared ReadOnly Property IndTotalRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(36)
			End Get
		End Property
		
		Public Shared ReadOnly Property Acumular3Column() As TableSchema.TableColumn
			Get
				' Index 37 for the third Acumular column.
				Return Schema.Columns(37)
			End Get
		End Property
		
		Public Shared ReadOnly Property VencBaseColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(38)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Index 39 starts the audit block; its six columns fill indexes 39 to 44.
				Return Schema.Columns(39)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(40)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(41)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(42)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(43)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				' Index 44, the final column; an index above 44 would be out of range for this
				' schema.
				Return Schema.Columns(44)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the column-name strings that every typed property passes to GetColumnValue and
		''' SetColumnValue; each must equal a ColumnName set in GetTableSchema, since values are
		''' matched by name there, not by position.
		''' </summary>
		Public Structure Columns
			
			''' <summary>
			''' The property is named Id but the value is "ID", the exact ColumnName given to the
			''' key column in the schema.
			''' </summary>
			Public Shared Id As String = "ID"
			Public Shared IDVencimento As String = "IDVencimento"
			Public Shared IDAbono As String = "IDAbono"
			Public Shared IDFuncionario As String = "IDFuncionario"
			Public Shared Acumular1 As String = "Acumular1"
			Public Shared Descontar As String = "Descontar"
			Public Shared ValorFixo As String = "ValorFixo"
			Public Shared PrevMeses As String = "PrevMeses"
			Public Shared PrevDias As String = "PrevDias"
			Public Shared PrevTotal As String = "PrevTotal"
			Public Shared IndAnterior As String = "IndAnterior"
			Public Shared IndActual As String = "IndActual"
			Public Shared VencAnterior As String = "VencAnterior"
			Public Shared VencActual As String = "VencActual"
			Public Shared VencDif As String = "VencDif"
			Public Shared IndMeses As String = "IndMeses"
			Public Shared IndDias As String = "IndDias"
			Public Shared IndTotal As String = "IndTotal"
			Public Shared Ind100Anterior As String = "Ind100Anterior"
			Public Shared Ind100Actual As String = "Ind100Actual"
			Public Shared Ind100Meses As String = "Ind100Meses"
			Public Shared Ind100Dias As String = "Ind100Dias"
			Public Shared Ind100Total As String = "Ind100Total"
			Public Shared Acumular2 As String = "Acumular2"
			''' <summary>
			''' The R-suffixed names follow here in the same order as their schema columns.
			''' </summary>
			Public Shared DescontarR As String = "DescontarR"
			Public Shared ValorFixoR As String = "ValorFixoR"
			Public Shared PrevMesesR As String = "PrevMesesR"
			Public Shared PrevDiasR As String = "PrevDiasR"
			Public Shared PrevTotalR As String = "PrevTotalR"
			Public Shared IndAnteriorR As String = "IndAnteriorR"
			Public Shared IndActualR As String = "IndActualR"
			Public Shared VencAnteriorR As String = "VencAnteriorR"
			Public Shared VencActualR As String = "VencActualR"
			Public Shared VencDifR As String = "VencDifR"
			Public Shared IndMesesR As String = "IndMesesR"
			Public Shared IndDiasR As String = "IndDiasR"
			Public Shared IndTotalR As String = "IndTotalR"
			Public Shared Acumular3 As String = "Acumular3"
			Public Shared VencBase As String = "VencBase"
			''' <summary>
			''' Shared fields rather than constants: a reassignment would change the name used by
			''' every instance at once.
			''' </summary>
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"
			Public x As Integer
		End Structure
		#End Region
		
	End Class
End Namespace
