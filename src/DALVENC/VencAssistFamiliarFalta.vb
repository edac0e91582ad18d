' Maps one row of the dbo.VencAssistFamiliarFaltas table to an object through SubSonic's
' ActiveRecord base class. A shared table schema is built once, on first use, and registered with
' the "SubSonicProviderVencimentosP" provider. Every constructor builds that schema first, then
' either prepares a new row or loads an existing one. The typed properties read and write column
' values by the names in the Columns structure, turning database nulls into fallback values, and
' the HasValue companions expose or change null state. The shared Insert and Update methods fill a
' fresh item and save it under the current web user or thread principal name.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
	'''<summary>
	''' This is an ActiveRecord class which wraps the VencAssistFamiliarFaltas table.
	'''</summary>
	<Serializable()> _
	Public Class VencAssistFamiliarFalta
		Inherits ActiveRecord(Of VencAssistFamiliarFalta)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds the schema if needed, applies defaults through SetDefaults and marks the record
		''' new, so a later Save inserts a row rather than updating one.
		''' </summary>
		Public Sub New()
			SetSQLProps
			InitSetDefaults
			MarkNew
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, SetDefaults is never called here: passing True
		''' applies ForceDefaults, and passing False leaves every column unset before the record is
		''' marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps
			if useDatabaseDefaults = True then
				ForceDefaults
			End If
			MarkNew
		End Sub
		
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		''' <summary>
		''' Loads the row whose primary key (the ID column) equals keyID, after defaults are
		''' applied, so any column the load does not supply keeps its default. The record is not
		''' marked new.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads a row matching columnName = columnValue. columnName should be one of the names in
		''' the Columns structure so that it matches the schema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Each constructor calls this first, because setting defaults and loading both depend on
		''' the shared schema that GetTableSchema builds.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

		''' <summary>
		''' Shadows the base Schema property and builds the schema lazily, so shared members such as
		''' CreateQuery and the typed column properties work even if no instance has ever been
		''' constructed.
		''' </summary>
		Public Shared Shadows ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Runs its body only while IsSchemaInitialized is False, so the column list is built once
		''' and then reused by every instance and shared member.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("VencAssistFamiliarFaltas", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' ID is the only non-nullable column and the only primary key. It is
				' auto-incremented, so the database assigns its value on insert.
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				colvarId.AutoIncrement = true
				colvarId.IsNullable = false
				colvarId.IsPrimaryKey = true
				colvarId.IsForeignKey = false
				colvarId.IsReadOnly = false
				schema.Columns.Add(colvarId)
				
				' This and the other Int32 columns except ID are nullable. Their properties map a
				' null to 0, and the HasValue companions report whether the stored value is really
				' null.
				Dim colvarIDVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarIDVencimento.ColumnName = "IDVencimento"
				colvarIDVencimento.DataType = DbType.Int32
				colvarIDVencimento.MaxLength = 0
				colvarIDVencimento.AutoIncrement = false
				colvarIDVencimento.IsNullable = true
				colvarIDVencimento.IsPrimaryKey = false
				colvarIDVencimento.IsForeignKey = false
				colvarIDVencimento.IsReadOnly = false
				schema.Columns.Add(colvarIDVencimento)
				
				Dim colvarIDFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarIDFuncionario.ColumnName = "IDFuncionario"
				colvarIDFuncionario.DataType = DbType.Int32
				colvarIDFuncionario.MaxLength = 0
				colvarIDFuncionario.AutoIncrement = false
				colvarIDFuncionario.IsNullable = true
				colvarIDFuncionario.IsPrimaryKey = false
				colvarIDFuncionario.IsForeignKey = false
				colvarIDFuncionario.IsReadOnly = false
				schema.Columns.Add(colvarIDFuncionario)
				
				Dim colvarAnoVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAnoVencimento.ColumnName = "AnoVencimento"
				colvarAnoVencimento.DataType = DbType.Int32
				colvarAnoVencimento.MaxLength = 0
				colvarAnoVencimento.AutoIncrement = false
				colvarAnoVencimento.IsNullable = true
				colvarAnoVencimento.IsPrimaryKey = false
				colvarAnoVencimento.IsForeignKey = false
				colvarAnoVencimento.IsReadOnly = false
				schema.Columns.Add(colvarAnoVencimento)
				
				Dim colvarMesVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarMesVencimento.ColumnName = "MesVencimento"
				colvarMesVencimento.DataType = DbType.Int32
				colvarMesVencimento.MaxLength = 0
				colvarMesVencimento.AutoIncrement = false
				colvarMesVencimento.IsNullable = true
				colvarMesVencimento.IsPrimaryKey = false
				colvarMesVencimento.IsForeignKey = false
				colvarMesVencimento.IsReadOnly = false
				schema.Columns.Add(colvarMesVencimento)
				
				Dim colvarIDFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarIDFalta.ColumnName = "IDFalta"
				colvarIDFalta.DataType = DbType.Int32
				colvarIDFalta.MaxLength = 0
				colvarIDFalta.AutoIncrement = false
				colvarIDFalta.IsNullable = true
				colvarIDFalta.IsPrimaryKey = false
				colvarIDFalta.IsForeignKey = false
				colvarIDFalta.IsReadOnly = false
				schema.Columns.Add(colvarIDFalta)
				
				' DataFalta is a nullable DateTime, read back through a fixed fallback date when
				' null rather than DateTime.MinValue.
				Dim colvarDataFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDataFalta.ColumnName = "DataFalta"
				colvarDataFalta.DataType = DbType.DateTime
				colvarDataFalta.MaxLength = 0
				colvarDataFalta.AutoIncrement = false
				colvarDataFalta.IsNullable = true
				colvarDataFalta.IsPrimaryKey = false
				colvarDataFalta.IsForeignKey = false
				colvarDataFalta.IsReadOnly = false
				schema.Columns.Add(colvarDataFalta)
				
				Dim colvarIDFaltaFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarIDFaltaFuncionario.ColumnName = "IDFaltaFuncionario"
				colvarIDFaltaFuncionario.DataType = DbType.Int32
				colvarIDFaltaFuncionario.MaxLength = 0
				colvarIDFaltaFuncionario.AutoIncrement = false
				colvarIDFaltaFuncionario.IsNullable = true
				colvarIDFaltaFuncionario.IsPrimaryKey = false
				colvarIDFaltaFuncionario.IsForeignKey = false
				colvarIDFaltaFuncionario.IsReadOnly = false
				schema.Columns.Add(colvarIDFaltaFuncionario)
				
				' Contada is a nullable Boolean, so in the database it can be True, False or null.
				Dim colvarContada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarContada.ColumnName = "Contada"
				colvarContada.DataType = DbType.Boolean
				colvarContada.MaxLength = 0
				colvarContada.AutoIncrement = false
				colvarContada.IsNullable = true
				colvarContada.IsPrimaryKey = false
				colvarContada.IsForeignKey = false
				colvarContada.IsReadOnly = false
				schema.Columns.Add(colvarContada)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				schema.Columns.Add(colvarCreatedOn)
				
				' AnsiString with MaxLength 250 describes a non-Unicode text column of up to 250
				' characters. CreatedBy, ModifiedBy and DeletedBy share this definition.
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 250
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = false
				colvarDeletedOn.IsNullable = true
				colvarDeletedOn.IsPrimaryKey = false
				colvarDeletedOn.IsForeignKey = false
				colvarDeletedOn.IsReadOnly = false
				schema.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = false
				colvarDeletedBy.IsNullable = true
				colvarDeletedBy.IsPrimaryKey = false
				colvarDeletedBy.IsForeignKey = false
				colvarDeletedBy.IsReadOnly = false
				schema.Columns.Add(colvarDeletedBy)
				
				' BaseSchema is assigned before the provider registration, so the Schema property
				' returns this table from here on.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencAssistFamiliarFaltas", schema)
			End If
		End Sub
		
		''' <summary>
		''' Going through the Schema property builds the schema first if needed, so a query can be
		''' created before any instance exists.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		<XmlAttribute("Id")> _
		Public Property Id() As Integer
			Get
				' Read as a plain Integer because ID is never null.
				Return GetColumnValue(Of Integer)(Columns.Id)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Id, value)
			End Set
		End Property

		<XmlAttribute("IDVencimento")> _
		Public Property IDVencimento() As Integer
			Get
				' When the column is null the getter returns Nothing, which for an Integer is 0. A
				' stored 0 and a null therefore both read as 0, and only IDVencimentoHasValue
				' tells them apart.
				Dim tryValueReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
				If Not tryValueReturn.HasValue Then Return Nothing
				Return tryValueReturn.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IDVencimento, value)
			End Set
		End Property
		''' <summary>
		''' Reports whether the column is non-null. Setting it to False writes a null. Setting it to
		''' True writes 0 only when the column is null, so an existing value such as 7 is kept.
		''' </summary>
		<XmlIgnore()> _
		Public Property IDVencimentoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim tempVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
				If value = False Then
					SetColumnValue(Columns.IDVencimento, Nothing)
				ElseIf value = True And tempVal.HasValue = False Then
					SetColumnValue(Columns.IDVencimento, 0)
				End If
			End Set
		End Property

		<XmlAttribute("IDFuncionario")> _
		Public Property IDFuncionario() As Integer
			Get
				' Same null-to-0 mapping as IDVencimento. Check IDFuncionarioHasValue before
				' treating 0 as a real value.
				Dim tryValueReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)
				If Not tryValueReturn.HasValue Then Return Nothing
				Return tryValueReturn.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IDFuncionario, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property IDFuncionarioHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Setting False clears the value to null, and setting True fills a null with 0 but
				' leaves any existing number unchanged.
				Dim tempVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)
				If value = False Then
					SetColumnValue(Columns.IDFuncionario, Nothing)
				ElseIf value = True And tempVal.HasValue = False Then
					SetColumnValue(Columns.IDFuncionario, 0)
				End If
			End Set
		End Property

		<XmlAttribute("AnoVencimento")> _
		Public Property AnoVencimento() As Integer
			Get
				' A null year reads as 0, so check AnoVencimentoHasValue when 0 must be
				' distinguished from a missing year.
				Dim tryValueReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoVencimento)
				If Not tryValueReturn.HasValue Then Return Nothing
				Return tryValueReturn.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.AnoVencimento, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property AnoVencimentoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoVencimento).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim tempVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoVencimento)
				If value = False Then
					SetColumnValue(Columns.AnoVencimento, Nothing)
				ElseIf value = True And tempVal.HasValue = False Then
					SetColumnValue(Columns.AnoVencimento, 0)
				End If
			End Set
		End Property

		<XmlAttribute("MesVencimento")> _
		Public Property MesVencimento() As Integer
			Get
				' A null month reads as 0, which no calendar month uses, but
				' AnoVencimentoHasValue-style checking through MesVencimentoHasValue is still the
				' only exact test for null.
				Dim tryValueReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.MesVencimento)
				If Not tryValueReturn.HasValue Then Return Nothing
				Return tryValueReturn.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.MesVencimento, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property MesVencimentoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.MesVencimento).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim tempVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.MesVencimento)
				If value = False Then
					SetColumnValue(Columns.MesVencimento, Nothing)
				ElseIf value = True And tempVal.HasValue = False Then
					SetColumnValue(Columns.MesVencimento, 0)
				End If
			End Set
		End Property

		<XmlAttribute("IDFalta")> _
		Public Property IDFalta() As Integer
			Get
				' Same null-to-0 mapping. IDFaltaHasValue separates a null from a stored 0.
				Dim tryValueReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFalta)
				If Not tryValueReturn.HasValue Then Return Nothing
				Return tryValueReturn.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IDFalta, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property IDFaltaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.IDFalta).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim tempVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFalta)
				If value = False Then
					SetColumnValue(Columns.IDFalta, Nothing)
				ElseIf value = True And tempVal.HasValue = False Then
					SetColumnValue(Columns.IDFalta, 0)
				End If
			End Set
		End Property

		<XmlAttribute("DataFalta")> _
		Public Property DataFalta() As DateTime
			Get
				' A null date reads as the fixed fallback date built here, not DateTime.MinValue,
				' so callers comparing against MinValue will not detect a missing date.
				Dim tryValueReturn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFalta)
				If Not tryValueReturn.HasValue Then Return New DateTime(1900, 1, 1)
				Return tryValueReturn.Value
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DataFalta, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property DataFaltaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFalta).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim tempVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFalta)
				If value = False Then
					SetColumnValue(Columns.DataFalta, Nothing)
				ElseIf value = True And tempVal.HasValue = False Then
					' Setting HasValue to True on a null writes the same fallback date the getter
					' returns, so the value read back is unchanged while the column becomes
					' non-null.
					SetColumnValue(Columns.DataFalta, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("IDFaltaFuncionario")> _
		Public Property IDFaltaFuncionario() As Integer
			Get
				' Same null-to-0 mapping as the other integer columns. Check
				' IDFaltaFuncionarioHasValue.
				Dim tryValueReturn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFaltaFuncionario)
				If Not tryValueReturn.HasValue Then Return Nothing
				Return tryValueReturn.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IDFaltaFuncionario, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property IDFaltaFuncionarioHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.IDFaltaFuncionario).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim tempVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFaltaFuncionario)
				If value = False Then
					SetColumnValue(Columns.IDFaltaFuncionario, Nothing)
				ElseIf value = True And tempVal.HasValue = False Then
					SetColumnValue(Columns.IDFaltaFuncionario, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Contada")> _
		Public Property Contada() As Boolean
			Get
				Dim tryValueReturn As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Contada)
				' Nothing converts to False for a Boolean, so a null Contada and a stored False
				' read the same. ContadaHasValue is the only way to tell them apart.
				If Not tryValueReturn.HasValue Then Return Nothing
				Return tryValueReturn.Value
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Contada, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ContadaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Boolean))(Columns.Contada).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim tempVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Contada)
				If value = False Then
					SetColumnValue(Columns.Contada, Nothing)
				ElseIf value = True And tempVal.HasValue = False Then
					' Filling a null with False keeps the getter's result unchanged while making
					' the column non-null.
					SetColumnValue(Columns.Contada, False)
				End If
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' CreatedOn, ModifiedOn and DeletedOn all use the same fallback-date mapping and
				' companion HasValue properties as DataFalta.
				Dim tryValueReturn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not tryValueReturn.HasValue Then Return New DateTime(1900, 1, 1)
				Return tryValueReturn.Value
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
				Dim tempVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If value = False Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value = True And tempVal.HasValue = False Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' String columns are returned as stored with no fallback, so the result can be
				' Nothing when the column is null. There is no HasValue companion for them.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim tryValueReturn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not tryValueReturn.HasValue Then Return New DateTime(1900, 1, 1)
				Return tryValueReturn.Value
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
				Dim tempVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If value = False Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value = True And tempVal.HasValue = False Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property

		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
				Dim tryValueReturn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				' A null DeletedOn reads as the fallback date, so DeletedOnHasValue, not the
				' returned date, is the exact test for a null DeletedOn.
				If Not tryValueReturn.HasValue Then Return New DateTime(1900, 1, 1)
				Return tryValueReturn.Value
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim tempVal As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If value = False Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value = True And tempVal.HasValue = False Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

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
		
		#Region "Typed Columns"
		
		''' <summary>
		''' Each typed column property indexes Schema.Columns by position, which matches the order
		''' of the Columns.Add calls in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoVencimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property MesVencimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property IDFaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataFaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property IDFaltaFuncionarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property ContadaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				' Index 10 is CreatedBy only because it was added eleventh. Changing the Add order
				' would make this property return another column.
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the column names that the properties pass to GetColumnValue and SetColumnValue.
		''' Each string must equal the ColumnName set in GetTableSchema, or reads and writes will
		''' target a missing column.
		''' </summary>
		Public Structure Columns
			
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member, and this field
			''' meets that rule. The shared name fields that follow do not count toward it.
			''' </summary>
			Dim x As Integer
			Shared Id As String = "ID"
			Shared IDVencimento As String = "IDVencimento"
			Shared IDFuncionario As String = "IDFuncionario"
			Shared AnoVencimento As String = "AnoVencimento"
			Shared MesVencimento As String = "MesVencimento"
			Shared IDFalta As String = "IDFalta"
			Shared DataFalta As String = "DataFalta"
			Shared IDFaltaFuncionario As String = "IDFaltaFuncionario"
			Shared Contada As String = "Contada"
			Shared CreatedOn As String = "CreatedOn"
			Shared CreatedBy As String = "CreatedBy"
			Shared ModifiedOn As String = "ModifiedOn"
			Shared ModifiedBy As String = "ModifiedBy"
			Shared DeletedOn As String = "DeletedOn"
			Shared DeletedBy As String = "DeletedBy"
			
		End Structure
		
		#End Region
		
		#Region "Shared Functions"

		''' <summary>
		''' Creates a record through the parameterless constructor, which marks it new, so Save
		''' inserts a row. Every non-key column is assigned, so none stays null: passing 0 stores 0,
		''' and passing the fallback date stores that date. ID is left to the database.
		''' </summary>
		Public Shared Sub Insert(ByVal varIDVencimento As Integer,ByVal varIDFuncionario As Integer,ByVal varAnoVencimento As Integer,ByVal varMesVencimento As Integer,ByVal varIDFalta As Integer,ByVal varDataFalta As DateTime,ByVal varIDFaltaFuncionario As Integer,ByVal varContada As Boolean,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varDeletedOn As DateTime,ByVal varDeletedBy As String)
			Dim item As New VencAssistFamiliarFalta()
			
			item.IDVencimento = varIDVencimento
			
			item.IDFuncionario = varIDFuncionario
			
			item.AnoVencimento = varAnoVencimento
			
			item.MesVencimento = varMesVencimento
			
			item.IDFalta = varIDFalta
			
			item.DataFalta = varDataFalta
			
			item.IDFaltaFuncionario = varIDFaltaFuncionario
			
			item.Contada = varContada
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy

			' HttpContext.Current is Nothing outside an ASP.NET request, for example on a
			' background thread or in a console host, so the user name comes from the thread
			' principal instead.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If

		End Sub

		''' <summary>
		''' Builds a fresh record instead of loading the existing row, so every column, including
		''' CreatedOn and CreatedBy, is overwritten with the arguments. Callers must pass current
		''' values for any column they do not intend to change.
		''' </summary>
		Public Shared Sub Update(ByVal varId As Integer,ByVal varIDVencimento As Integer,ByVal varIDFuncionario As Integer,ByVal varAnoVencimento As Integer,ByVal varMesVencimento As Integer,ByVal varIDFalta As Integer,ByVal varDataFalta As DateTime,ByVal varIDFaltaFuncionario As Integer,ByVal varContada As Boolean,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varDeletedOn As DateTime,ByVal varDeletedBy As String)
			Dim item As New VencAssistFamiliarFalta()
			
			item.Id = varId
			
			item.IDVencimento = varIDVencimento
			
			item.IDFuncionario = varIDFuncionario
			
			item.AnoVencimento = varAnoVencimento
			
			item.MesVencimento = varMesVencimento
			
			item.IDFalta = varIDFalta
			
			item.DataFalta = varDataFalta
			
			item.IDFaltaFuncionario = varIDFaltaFuncionario
			
			item.Contada = varContada
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
			' The constructor marked the record new. Clearing IsNew makes Save update the row
			' whose ID is varId; without this line, Save would attempt an insert.
			item.IsNew = False
			
			' Uses the same choice of user name as Insert: the web request's user when a request
			' context exists, otherwise the current thread principal.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
	End Class
End Namespace
