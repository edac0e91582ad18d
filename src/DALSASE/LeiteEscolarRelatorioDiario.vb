' Maps one database table of daily records, keyed by an auto-incremented integer, onto a SubSonic
' active record and a matching list type. The record's shared schema is built once, lazily, by
' GetTableSchema and registered with the named provider. Constructors, the Schema property and
' CreateQuery all reach it through SetSQLProps. The typed properties read and write row values
' through the string names in Columns. The list adds an in-memory Filter over items it already
' holds, and the shared Insert and Update methods build a record from their arguments and save it
' under the current user's name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel

Namespace LorroTix.DALSASE

#Region "Collection Class"
	''' <summary>
	''' List of LeiteEscolarRelatorioDiario records built on ActiveList, whose wheres collection
	''' Filter reuses to prune items already in memory.
	''' </summary>
	<Serializable()> _
	Public Class LeiteEscolarRelatorioDiarioCollection
		Inherits ActiveList(Of LeiteEscolarRelatorioDiario, LeiteEscolarRelatorioDiarioCollection)
		''' <summary>
		''' Removes in place every item that fails any Equals condition in wheres, and returns the
		''' same list rather than a copy. Each condition names a property by its ColumnName, which
		''' is read by reflection. Comparisons other than Equals are passed over, so they never
		''' remove anything. Example: with one where Fk_Escola = 5, items with Fk_Escola 5 stay and
		''' an item with 7 is removed.
		''' </summary>
		Public Function Filter() As LeiteEscolarRelatorioDiarioCollection
			' Walks from the last index down, so removing item i does not shift the positions of
			' items still to be visited.
			For i As Integer = Me.Count- 1 To 0 Step -1
				Dim item As LeiteEscolarRelatorioDiario = Me(i)
				Dim removeItem As Boolean = False
				' Only where clauses already held by this list are applied; an empty wheres
				' collection removes nothing.
				For Each whereItem As Where In Me.wheres
					
					Dim compare As Boolean = False
					Dim compareTo As Object = Nothing
					' The property name must equal the column name exactly, as it does for every
					' column in this class, for the lookup to find it.
					Dim thisProp as PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName)
					If thisProp.CanRead Then
						compareTo = thisProp.GetValue(item, Nothing)
						compare = True
					End If

					If compare Then
						Select Case whereItem.Comparison
							Case Comparison.Equals
								' Object.Equals compares boxed values by type as well as value, so
								' the where value must be an Integer for an Integer property; a
								' Long 5 does not equal an Integer 5. The first mismatch ends the
								' inner loop, since one failure is enough to drop the item.
								If Not Object.Equals(compareTo, whereItem.ParameterValue) Then
									removeItem = True
									Exit For
								End If
						end Select
					End If
				Next
				If removeItem Then
					Me.Remove(item)
				End If
			Next
			' Returns Me so a call can be chained after the list is loaded.
			Return Me

		End Function

	End Class

#End Region

#Region "Active Record Class"
    ''' <summary>
    ''' Active record for one row. Each instance tracks its own column values and new-or-loaded
    ''' state, while the shared members hold the table schema used by every instance.
    ''' </summary>
    <Serializable()> _
	Public Class LeiteEscolarRelatorioDiario
		Inherits ActiveRecord(Of LeiteEscolarRelatorioDiario)

		#Region ".ctors and Default Settings"

		''' <summary>
		''' Default constructor: registers the schema, applies column defaults through SetDefaults,
		''' then marks the record new so that Save inserts it.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps
			Me.InitSetDefaults
			MarkNew
		End Sub

		''' <summary>
		''' Unlike New(), this skips SetDefaults. When useDatabaseDefaults is True, ForceDefaults is
		''' called to apply the database defaults instead; otherwise no defaults are applied before
		''' MarkNew.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			Me.SetSQLProps
			If useDatabaseDefaults then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		''' <summary>
		''' Single place the other constructors call to set defaults; New(useDatabaseDefaults) does
		''' not use it.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads an existing row by its primary key value. Defaults are set first and the load
		''' comes after, so the loaded values take their place.
		''' </summary>
		Public Sub New(keyID As Object)
			Me.SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads by any column; columnName should be one of the Columns names, e.g.
		''' Columns.Fk_Escola.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			Me.SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub

		#End Region

		#Region "Schema and Query Accessor"

		''' <summary>
		''' Every constructor calls this first, so the shared schema exists before any column value
		''' is read or set.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

		''' <summary>
		''' Builds the schema the first time it is read, so the shared column accessors and
		''' CreateQuery work even before any instance has been created.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
			If BaseSchema Is Nothing Then
				SetSQLProps
			End If
			Return BaseSchema
			End Get
		End Property

		''' <summary>
		''' Builds the column list in a fixed order. Positions 0 to 11 are what the *Column
		''' properties below index into, so inserting or reordering an Add call shifts every later
		''' accessor.
		''' </summary>
		Private Shared Sub GetTableSchema()
			' The guard makes the build run once; later calls do nothing.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("LE_LeiteEscolarRelatorioDiario", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				schema.Columns = new TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns

				Dim colvarPk_LeiteEscolarRelatorioDiario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_LeiteEscolarRelatorioDiario.ColumnName = "Pk_LeiteEscolarRelatorioDiario"
				colvarPk_LeiteEscolarRelatorioDiario.DataType = DbType.Int32
				colvarPk_LeiteEscolarRelatorioDiario.MaxLength = 0
				' AutoIncrement means the database assigns the key on insert, so Insert never sets
				' it, and Update must be given an existing one.
				colvarPk_LeiteEscolarRelatorioDiario.AutoIncrement = True
				colvarPk_LeiteEscolarRelatorioDiario.IsNullable = False
				colvarPk_LeiteEscolarRelatorioDiario.IsPrimaryKey = True
				colvarPk_LeiteEscolarRelatorioDiario.IsForeignKey = False
				colvarPk_LeiteEscolarRelatorioDiario.IsReadOnly = False
				
				schema.Columns.Add(colvarPk_LeiteEscolarRelatorioDiario)

				Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarData.ColumnName = "Data"
				colvarData.DataType = DbType.DateTime
				colvarData.MaxLength = 0
				colvarData.AutoIncrement = False
				colvarData.IsNullable = False
				colvarData.IsPrimaryKey = False
				colvarData.IsForeignKey = False
				colvarData.IsReadOnly = False
				
				schema.Columns.Add(colvarData)

				Dim colvarPacotesGastos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPacotesGastos.ColumnName = "PacotesGastos"
				colvarPacotesGastos.DataType = DbType.Int32
				colvarPacotesGastos.MaxLength = 0
				colvarPacotesGastos.AutoIncrement = False
				colvarPacotesGastos.IsNullable = False
				colvarPacotesGastos.IsPrimaryKey = False
				colvarPacotesGastos.IsForeignKey = False
				colvarPacotesGastos.IsReadOnly = False
				' The default is a SQL expression string used as the column's database default,
				' not a .NET value.
				colvarPacotesGastos.DefaultSetting = "((0))"
				
				schema.Columns.Add(colvarPacotesGastos)

				Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_Escola.ColumnName = "Fk_Escola"
				colvarFk_Escola.DataType = DbType.Int32
				colvarFk_Escola.MaxLength = 0
				colvarFk_Escola.AutoIncrement = False
				colvarFk_Escola.IsNullable = False
				colvarFk_Escola.IsPrimaryKey = False
				colvarFk_Escola.IsForeignKey = False
				colvarFk_Escola.IsReadOnly = False
				
				schema.Columns.Add(colvarFk_Escola)

				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = False
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				' CreatedOn and ModifiedOn default to the database server's current time through
				' getdate().
				colvarCreatedOn.DefaultSetting = "(getdate())"
				
				schema.Columns.Add(colvarCreatedOn)

				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = False
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				colvarModifiedOn.DefaultSetting = "(getdate())"
				
				schema.Columns.Add(colvarModifiedOn)

				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' MaxLength 255 with AnsiString describes a non-Unicode text column; values longer
				' than 255 characters exceed the column size.
				colvarCreatedBy.MaxLength = 255
				colvarCreatedBy.AutoIncrement = False
				' CreatedBy and ModifiedBy are the only nullable text columns. The four
				' AlunosServidos counts are the only nullable integers, and each has a HasValue
				' companion property below.
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				
				schema.Columns.Add(colvarCreatedBy)

				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 255
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
				schema.Columns.Add(colvarModifiedBy)

				Dim colvarAlunosServidosPre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAlunosServidosPre.ColumnName = "AlunosServidosPre"
				colvarAlunosServidosPre.DataType = DbType.Int32
				colvarAlunosServidosPre.MaxLength = 0
				colvarAlunosServidosPre.AutoIncrement = False
				colvarAlunosServidosPre.IsNullable = True
				colvarAlunosServidosPre.IsPrimaryKey = False
				colvarAlunosServidosPre.IsForeignKey = False
				colvarAlunosServidosPre.IsReadOnly = False
				
				schema.Columns.Add(colvarAlunosServidosPre)

				Dim colvarAlunosServidos1Ciclo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAlunosServidos1Ciclo.ColumnName = "AlunosServidos1Ciclo"
				colvarAlunosServidos1Ciclo.DataType = DbType.Int32
				colvarAlunosServidos1Ciclo.MaxLength = 0
				colvarAlunosServidos1Ciclo.AutoIncrement = False
				colvarAlunosServidos1Ciclo.IsNullable = True
				colvarAlunosServidos1Ciclo.IsPrimaryKey = False
				colvarAlunosServidos1Ciclo.IsForeignKey = False
				colvarAlunosServidos1Ciclo.IsReadOnly = False
				
				schema.Columns.Add(colvarAlunosServidos1Ciclo)

				Dim colvarAlunosServidos2Ciclo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAlunosServidos2Ciclo.ColumnName = "AlunosServidos2Ciclo"
				colvarAlunosServidos2Ciclo.DataType = DbType.Int32
				colvarAlunosServidos2Ciclo.MaxLength = 0
				colvarAlunosServidos2Ciclo.AutoIncrement = False
				colvarAlunosServidos2Ciclo.IsNullable = True
				colvarAlunosServidos2Ciclo.IsPrimaryKey = False
				colvarAlunosServidos2Ciclo.IsForeignKey = False
				colvarAlunosServidos2Ciclo.IsReadOnly = False
				
				schema.Columns.Add(colvarAlunosServidos2Ciclo)

				Dim colvarAlunosServidos3Ciclo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAlunosServidos3Ciclo.ColumnName = "AlunosServidos3Ciclo"
				colvarAlunosServidos3Ciclo.DataType = DbType.Int32
				colvarAlunosServidos3Ciclo.MaxLength = 0
				colvarAlunosServidos3Ciclo.AutoIncrement = False
				colvarAlunosServidos3Ciclo.IsNullable = True
				colvarAlunosServidos3Ciclo.IsPrimaryKey = False
				colvarAlunosServidos3Ciclo.IsForeignKey = False
				colvarAlunosServidos3Ciclo.IsReadOnly = False
				
				schema.Columns.Add(colvarAlunosServidos3Ciclo)

				' Publishes the finished schema to the shared field read by Schema, then registers
				' it with the provider under the table name.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGallerex").AddSchema("LE_LeiteEscolarRelatorioDiario", schema)
			End If
		End Sub

		''' <summary>
		''' Starts a Query against this table; reading Schema ensures the schema is built first.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

		#End Region

		#Region "Props"

			''' <summary>
			''' XmlAttribute names match the column names, so a serialized row carries one attribute
			''' per column.
			''' </summary>
			<XmlAttribute("Pk_LeiteEscolarRelatorioDiario")> _
			Public Property Pk_LeiteEscolarRelatorioDiario As Integer
				Get
					' Reads go through the string names in Columns. A plain Integer is used here
					' because the column is declared not nullable.
					Return GetColumnValue(Of Integer)(Columns.Pk_LeiteEscolarRelatorioDiario)
				End Get
				Set(value As Integer)
					SetColumnValue(Columns.Pk_LeiteEscolarRelatorioDiario, value)
				End Set
			End Property
		
			<XmlAttribute("Data")> _
			Public Property Data As DateTime
				Get
					Return GetColumnValue(Of DateTime)(Columns.Data)
				End Get
				Set(value As DateTime)
					SetColumnValue(Columns.Data, value)
				End Set
			End Property
		
			<XmlAttribute("PacotesGastos")> _
			Public Property PacotesGastos As Integer
				Get
					Return GetColumnValue(Of Integer)(Columns.PacotesGastos)
				End Get
				Set(value As Integer)
					SetColumnValue(Columns.PacotesGastos, value)
				End Set
			End Property
		
			<XmlAttribute("Fk_Escola")> _
			Public Property Fk_Escola As Integer
				Get
					Return GetColumnValue(Of Integer)(Columns.Fk_Escola)
				End Get
				Set(value As Integer)
					SetColumnValue(Columns.Fk_Escola, value)
				End Set
			End Property
		
			<XmlAttribute("CreatedOn")> _
			Public Property CreatedOn As DateTime
				Get
					Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
				End Get
				Set(value As DateTime)
					SetColumnValue(Columns.CreatedOn, value)
				End Set
			End Property
		
			<XmlAttribute("ModifiedOn")> _
			Public Property ModifiedOn As DateTime
				Get
					Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
				End Get
				Set(value As DateTime)
					SetColumnValue(Columns.ModifiedOn, value)
				End Set
			End Property
		
			<XmlAttribute("CreatedBy")> _
			Public Property CreatedBy As String
				Get
					Return GetColumnValue(Of String)(Columns.CreatedBy)
				End Get
				Set(value As String)
					SetColumnValue(Columns.CreatedBy, value)
				End Set
			End Property
		
			<XmlAttribute("ModifiedBy")> _
			Public Property ModifiedBy As String
				Get
					Return GetColumnValue(Of String)(Columns.ModifiedBy)
				End Get
				Set(value As String)
					SetColumnValue(Columns.ModifiedBy, value)
				End Set
			End Property
		
			''' <summary>
			''' The four AlunosServidos counts are nullable in the database but exposed as Integer.
			''' The getter turns NULL into 0, so 0 and NULL look the same here, and callers must
			''' check the matching HasValue property to tell them apart.
			''' </summary>
			<XmlAttribute("AlunosServidosPre")> _
			Public Property AlunosServidosPre As Integer
				Get
					Dim colvalue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AlunosServidosPre)
					If Not colvalue.HasValue Then
						Return 0
					Else
						Return colvalue.Value
					End If
				End Get
				Set(value As Integer)
					' Assigning any Integer, including 0, makes the column non-NULL. The only way
					' to store NULL is to set AlunosServidosPreHasValue to False.
					SetColumnValue(Columns.AlunosServidosPre, value)
				End Set
			End Property
			
			''' <summary>
			''' Excluded from XML so it is not serialized alongside the value attribute. Setting it
			''' False stores NULL. Setting it True stores 0 only when the column is NULL and leaves
			''' an existing value alone. Example: NULL then True gives 0; 12 then True stays 12; 12
			''' then False gives NULL.
			''' </summary>
			<XmlIgnore()> _
			Public Property AlunosServidosPreHasValue as Boolean
				Get
					Return GetColumnValue(Of nullable(Of Integer))(Columns.AlunosServidosPre).HasValue
				End Get
				Set(value As Boolean)
					Dim colvalue As nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AlunosServidosPre)
					If Not value Then
						SetColumnValue(Columns.AlunosServidosPre, Nothing)
					ElseIf value And Not colvalue.HasValue Then
						SetColumnValue(Columns.AlunosServidosPre, 0)
					End If
				End Set
			End Property
		
			''' <summary>
			''' Follows the same NULL-to-0 rule as AlunosServidosPre.
			''' </summary>
			<XmlAttribute("AlunosServidos1Ciclo")> _
			Public Property AlunosServidos1Ciclo As Integer
				Get
					Dim colvalue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AlunosServidos1Ciclo)
					If Not colvalue.HasValue Then
						Return 0
					Else
						Return colvalue.Value
					End If
				End Get
				Set(value As Integer)
					SetColumnValue(Columns.AlunosServidos1Ciclo, value)
				End Set
			End Property
			
			''' <summary>
			''' Follows the same set rules as AlunosServidosPreHasValue: False stores NULL, and True
			''' fills in 0 only over NULL.
			''' </summary>
			<XmlIgnore()> _
			Public Property AlunosServidos1CicloHasValue as Boolean
				Get
					Return GetColumnValue(Of nullable(Of Integer))(Columns.AlunosServidos1Ciclo).HasValue
				End Get
				Set(value As Boolean)
					Dim colvalue As nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AlunosServidos1Ciclo)
					If Not value Then
						SetColumnValue(Columns.AlunosServidos1Ciclo, Nothing)
					ElseIf value And Not colvalue.HasValue Then
						SetColumnValue(Columns.AlunosServidos1Ciclo, 0)
					End If
				End Set
			End Property
		
			''' <summary>
			''' Follows the same NULL-to-0 rule as AlunosServidosPre.
			''' </summary>
			<XmlAttribute("AlunosServidos2Ciclo")> _
			Public Property AlunosServidos2Ciclo As Integer
				Get
					Dim colvalue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AlunosServidos2Ciclo)
					If Not colvalue.HasValue Then
						Return 0
					Else
						Return colvalue.Value
					End If
				End Get
				Set(value As Integer)
					SetColumnValue(Columns.AlunosServidos2Ciclo, value)
				End Set
			End Property
			
			''' <summary>
			''' Follows the same set rules as AlunosServidosPreHasValue.
			''' </summary>
			<XmlIgnore()> _
			Public Property AlunosServidos2CicloHasValue as Boolean
				Get
					Return GetColumnValue(Of nullable(Of Integer))(Columns.AlunosServidos2Ciclo).HasValue
				End Get
				Set(value As Boolean)
					Dim colvalue As nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AlunosServidos2Ciclo)
					If Not value Then
						SetColumnValue(Columns.AlunosServidos2Ciclo, Nothing)
					ElseIf value And Not colvalue.HasValue Then
						SetColumnValue(Columns.AlunosServidos2Ciclo, 0)
					End If
				End Set
			End Property
		
			''' <summary>
			''' Follows the same NULL-to-0 rule as AlunosServidosPre.
			''' </summary>
			<XmlAttribute("AlunosServidos3Ciclo")> _
			Public Property AlunosServidos3Ciclo As Integer
				Get
					Dim colvalue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AlunosServidos3Ciclo)
					If Not colvalue.HasValue Then
						Return 0
					Else
						Return colvalue.Value
					End If
				End Get
				Set(value As Integer)
					SetColumnValue(Columns.AlunosServidos3Ciclo, value)
				End Set
			End Property
			
			''' <summary>
			''' Follows the same set rules as AlunosServidosPreHasValue.
			''' </summary>
			<XmlIgnore()> _
			Public Property AlunosServidos3CicloHasValue as Boolean
				Get
					Return GetColumnValue(Of nullable(Of Integer))(Columns.AlunosServidos3Ciclo).HasValue
				End Get
				Set(value As Boolean)
					Dim colvalue As nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AlunosServidos3Ciclo)
					If Not value Then
						SetColumnValue(Columns.AlunosServidos3Ciclo, Nothing)
					ElseIf value And Not colvalue.HasValue Then
						SetColumnValue(Columns.AlunosServidos3Ciclo, 0)
					End If
				End Set
			End Property
		
		#End Region

		#Region "Shared Methods"

		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varData As DateTime,varPacotesGastos As Integer,varFk_Escola As Integer,varCreatedOn As DateTime,varModifiedOn As DateTime,varCreatedBy As String,varModifiedBy As String,varAlunosServidosPre As Integer,varAlunosServidos1Ciclo As Integer,varAlunosServidos2Ciclo As Integer,varAlunosServidos3Ciclo As Integer)
			' A fresh record, so it is marked new and Save inserts it; the primary key is left to
			' the database.
			Dim item As LeiteEscolarRelatorioDiario = New LeiteEscolarRelatorioDiario()

			item.Data = varData
			
			item.PacotesGastos = varPacotesGastos
			
			item.Fk_Escola = varFk_Escola
			
			item.CreatedOn = varCreatedOn
			
			item.ModifiedOn = varModifiedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedBy = varModifiedBy
			
			' Because these parameters are Integer, the four nullable count columns are always
			' saved with a value, never NULL, through this method.
			item.AlunosServidosPre = varAlunosServidosPre
			
			item.AlunosServidos1Ciclo = varAlunosServidos1Ciclo
			
			item.AlunosServidos2Ciclo = varAlunosServidos2Ciclo
			
			item.AlunosServidos3Ciclo = varAlunosServidos3Ciclo
			
		
			' Inside a web request, the name passed to Save is the request user's identity name.
			' Outside one, such as in a service or a test, the current thread's principal supplies
			' the name.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
	
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_LeiteEscolarRelatorioDiario As Integer,varData As DateTime,varPacotesGastos As Integer,varFk_Escola As Integer,varCreatedOn As DateTime,varModifiedOn As DateTime,varCreatedBy As String,varModifiedBy As String,varAlunosServidosPre As Integer,varAlunosServidos1Ciclo As Integer,varAlunosServidos2Ciclo As Integer,varAlunosServidos3Ciclo As Integer)
			' The record is not loaded from the database, so every column takes its value from the
			' arguments. Callers must pass the full row, including CreatedOn and CreatedBy.
			Dim item As LeiteEscolarRelatorioDiario = New LeiteEscolarRelatorioDiario()

			item.Pk_LeiteEscolarRelatorioDiario = varPk_LeiteEscolarRelatorioDiario
			
			item.Data = varData
			
			item.PacotesGastos = varPacotesGastos
			
			item.Fk_Escola = varFk_Escola
			
			item.CreatedOn = varCreatedOn
			
			item.ModifiedOn = varModifiedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedBy = varModifiedBy
			
			item.AlunosServidosPre = varAlunosServidosPre
			
			item.AlunosServidos1Ciclo = varAlunosServidos1Ciclo
			
			item.AlunosServidos2Ciclo = varAlunosServidos2Ciclo
			
			item.AlunosServidos3Ciclo = varAlunosServidos3Ciclo
			
			' Clearing IsNew makes Save treat this as the existing row keyed by
			' varPk_LeiteEscolarRelatorioDiario rather than inserting a new one.
			item.IsNew = false
		
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
	
		#End Region

		#Region "Columns Struct"
		''' <summary>
		''' Each accessor returns a column by its position in the order GetTableSchema adds them;
		''' reading Schema builds the schema first if needed.
		''' </summary>
		Public Shared ReadOnly Property Pk_LeiteEscolarRelatorioDiarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property PacotesGastosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property AlunosServidosPreColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property AlunosServidos1CicloColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property AlunosServidos2CicloColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property AlunosServidos3CicloColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		#End Region	

		#Region "Columns Struct"
		''' <summary>
		''' Property getters and setters look columns up by these strings, so each one must match a
		''' ColumnName set in GetTableSchema. They are also the names to pass to New(columnName,
		''' columnValue) and to use in the where clauses that Filter reads.
		''' </summary>
		Public Structure Columns
			Public x As Integer
			Public Shared Pk_LeiteEscolarRelatorioDiario As String = "Pk_LeiteEscolarRelatorioDiario"
			Public Shared Data As String = "Data"
			Public Shared PacotesGastos As String = "PacotesGastos"
			Public Shared Fk_Escola As String = "Fk_Escola"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared AlunosServidosPre As String = "AlunosServidosPre"
			Public Shared AlunosServidos1Ciclo As String = "AlunosServidos1Ciclo"
			Public Shared AlunosServidos2Ciclo As String = "AlunosServidos2Ciclo"
			Public Shared AlunosServidos3Ciclo As String = "AlunosServidos3Ciclo"
		End Structure
		#End Region	
	End Class
#End Region
End Namespace
