' Maps one row of the dbo table VencimentosSubsidioRefeicao, reached through the SubSonic provider
' "SubSonicProviderGalmelioPessoal", onto a SubSonic ActiveRecord object with typed properties.
' Every constructor first makes sure the shared table schema has been built and registered with
' the provider. The Schema property, CreateQuery and the typed column accessors all read that same
' column list. Column values live in the base class's column store: each typed property reads and
' writes it by the name held in the nested Columns structure, and a paired HasValue property
' reports whether a nullable column is null. The shared Insert and Update methods fill a fresh
' instance from their arguments and save it under the current web user's or thread principal's
' name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Serializable allows binary serialization of the instance. The XmlAttribute marks on the
	''' properties separately shape XML output, where each column property becomes an attribute of
	''' the element.
	''' </summary>
	<Serializable()> _
	Public Class VencimentosSubsidioRefeicao
		Inherits ActiveRecord(Of VencimentosSubsidioRefeicao)

#Region " Constructors "


		''' <summary>
		''' Constructor for a brand-new row. SetSQLProps runs first in every constructor, so the
		''' shared schema exists before any column value is touched. The base SetDefaults then fills
		''' the columns, and MarkNew comes last so that a later Save inserts a row instead of
		''' updating one.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Unlike the parameterless constructor, this one skips SetDefaults. With
		''' useDatabaseDefaults True it calls ForceDefaults; with False the columns stay as the base
		''' class initialises them. Either way the object is marked new, so Save inserts.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then ForceDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Thin wrapper, so that the constructors share a single call into the base SetDefaults.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads an existing row by its primary key value. Defaults are applied first, then
		''' LoadByKey fills the columns from the stored row. MarkNew is not called here, because the
		''' object represents a row that already exists.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads a row by an arbitrary column instead of the key. columnName should be one of the
		''' database names held in the Columns structure, for example Columns.Fk_Vencimento with the
		''' value 42.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' Shared so that the shared Schema property can trigger schema construction without an
		''' instance. It only delegates to GetTableSchema, whose own guard turns repeated calls into
		''' a cheap check.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

#End Region

#Region " Schema and Query Accessor  "

		''' <summary>
		''' Lazy accessor for the table definition. If BaseSchema is still Nothing, for example when
		''' CreateQuery or a typed column property is used before any instance was constructed, it
		''' builds the schema before returning it.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If (BaseSchema Is Nothing) Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property

		''' <summary>
		''' Builds the column list only while IsSchemaInitialized reports False, assigns it to
		''' BaseSchema and registers it with the provider under the table name. The order of the
		''' Columns.Add calls fixes each column's index, which the typed column properties read by
		''' position: the key is 0, FK_Vencimento is 1, and so on up to Valor_DiarioMultiMoeda at
		''' 20. Inserting or reordering a column here shifts every later index.
		''' </summary>
		Private Shared Sub GetTableSchema()

			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim tbl As TableSchema.Table = New TableSchema.Table("VencimentosSubsidioRefeicao", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				tbl.Columns = New TableSchema.TableColumnCollection()
				' SchemaName qualifies the table as dbo.VencimentosSubsidioRefeicao in generated
				' SQL.
				tbl.SchemaName = "dbo"
				'column

				Dim colvarPkVencimentoSubsidioRefeicao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				' The key is an auto-increment Int32 and the only column marked not nullable.
				' Insert therefore leaves it unset for the database to assign, while Update must
				' supply it to pick the row.
				colvarPkVencimentoSubsidioRefeicao.ColumnName = "PK_VencimentoSubsidioRefeicao"
				colvarPkVencimentoSubsidioRefeicao.DataType = DbType.Int32
				colvarPkVencimentoSubsidioRefeicao.MaxLength = 0
				colvarPkVencimentoSubsidioRefeicao.AutoIncrement = True
				colvarPkVencimentoSubsidioRefeicao.IsNullable = False
				colvarPkVencimentoSubsidioRefeicao.IsPrimaryKey = True
				colvarPkVencimentoSubsidioRefeicao.IsForeignKey = False
				colvarPkVencimentoSubsidioRefeicao.IsReadOnly = False
				tbl.Columns.Add(colvarPkVencimentoSubsidioRefeicao)

				Dim colvarFkVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				' FK_Vencimento is nullable, and IsForeignKey is False, so this schema records no
				' relation to another table; the link exists only as a stored integer value.
				colvarFkVencimento.ColumnName = "FK_Vencimento"
				colvarFkVencimento.DataType = DbType.Int32
				colvarFkVencimento.MaxLength = 0
				colvarFkVencimento.AutoIncrement = False
				colvarFkVencimento.IsNullable = True
				colvarFkVencimento.IsPrimaryKey = False
				colvarFkVencimento.IsForeignKey = False
				colvarFkVencimento.IsReadOnly = False
				tbl.Columns.Add(colvarFkVencimento)

				Dim colvarDiasUteis As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarDiasUteis.ColumnName = "DiasUteis"
				colvarDiasUteis.DataType = DbType.Int32
				' MaxLength stays 0 for every numeric and date column. Only the two AnsiString
				' audit columns declare a length.
				colvarDiasUteis.MaxLength = 0
				colvarDiasUteis.AutoIncrement = False
				colvarDiasUteis.IsNullable = True
				colvarDiasUteis.IsPrimaryKey = False
				colvarDiasUteis.IsForeignKey = False
				colvarDiasUteis.IsReadOnly = False
				tbl.Columns.Add(colvarDiasUteis)

				Dim colvarValorTotalDias As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarValorTotalDias.ColumnName = "ValorTotalDias"
				' Double columns map to the Double properties below. Every column except the key
				' is nullable, which is why each one gets a HasValue companion property.
				colvarValorTotalDias.DataType = DbType.Double
				colvarValorTotalDias.MaxLength = 0
				colvarValorTotalDias.AutoIncrement = False
				colvarValorTotalDias.IsNullable = True
				colvarValorTotalDias.IsPrimaryKey = False
				colvarValorTotalDias.IsForeignKey = False
				colvarValorTotalDias.IsReadOnly = False
				tbl.Columns.Add(colvarValorTotalDias)

				Dim colvarDiasFaltas As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarDiasFaltas.ColumnName = "DiasFaltas"
				colvarDiasFaltas.DataType = DbType.Int32
				colvarDiasFaltas.MaxLength = 0
				colvarDiasFaltas.AutoIncrement = False
				colvarDiasFaltas.IsNullable = True
				colvarDiasFaltas.IsPrimaryKey = False
				colvarDiasFaltas.IsForeignKey = False
				colvarDiasFaltas.IsReadOnly = False
				tbl.Columns.Add(colvarDiasFaltas)

				Dim colvarValorFaltas As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarValorFaltas.ColumnName = "ValorFaltas"
				colvarValorFaltas.DataType = DbType.Double
				colvarValorFaltas.MaxLength = 0
				colvarValorFaltas.AutoIncrement = False
				colvarValorFaltas.IsNullable = True
				colvarValorFaltas.IsPrimaryKey = False
				colvarValorFaltas.IsForeignKey = False
				colvarValorFaltas.IsReadOnly = False
				tbl.Columns.Add(colvarValorFaltas)

				Dim colvarValorDiasMenosFaltas As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarValorDiasMenosFaltas.ColumnName = "ValorDiasMenosFaltas"
				colvarValorDiasMenosFaltas.DataType = DbType.Double
				colvarValorDiasMenosFaltas.MaxLength = 0
				colvarValorDiasMenosFaltas.AutoIncrement = False
				colvarValorDiasMenosFaltas.IsNullable = True
				colvarValorDiasMenosFaltas.IsPrimaryKey = False
				colvarValorDiasMenosFaltas.IsForeignKey = False
				colvarValorDiasMenosFaltas.IsReadOnly = False
				tbl.Columns.Add(colvarValorDiasMenosFaltas)

				Dim colvarDiasR As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				' DiasR is an Int32 count paired with the Double ValorR. The same count-and-amount
				' pairing repeats for DiasFaltas with ValorFaltas and for DiasRAnosAnteriores with
				' ValorRAnosAnteriores.
				colvarDiasR.ColumnName = "DiasR"
				colvarDiasR.DataType = DbType.Int32
				colvarDiasR.MaxLength = 0
				colvarDiasR.AutoIncrement = False
				colvarDiasR.IsNullable = True
				colvarDiasR.IsPrimaryKey = False
				colvarDiasR.IsForeignKey = False
				colvarDiasR.IsReadOnly = False
				tbl.Columns.Add(colvarDiasR)

				Dim colvarValorR As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarValorR.ColumnName = "ValorR"
				colvarValorR.DataType = DbType.Double
				colvarValorR.MaxLength = 0
				colvarValorR.AutoIncrement = False
				colvarValorR.IsNullable = True
				colvarValorR.IsPrimaryKey = False
				colvarValorR.IsForeignKey = False
				colvarValorR.IsReadOnly = False
				tbl.Columns.Add(colvarValorR)

				Dim colvarActuaValorActual As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarActuaValorActual.ColumnName = "ActuaValorActual"
				colvarActuaValorActual.DataType = DbType.Double
				colvarActuaValorActual.MaxLength = 0
				colvarActuaValorActual.AutoIncrement = False
				colvarActuaValorActual.IsNullable = True
				colvarActuaValorActual.IsPrimaryKey = False
				colvarActuaValorActual.IsForeignKey = False
				colvarActuaValorActual.IsReadOnly = False
				tbl.Columns.Add(colvarActuaValorActual)

				Dim colvarActuaValorAnterior As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarActuaValorAnterior.ColumnName = "ActuaValorAnterior"
				colvarActuaValorAnterior.DataType = DbType.Double
				colvarActuaValorAnterior.MaxLength = 0
				colvarActuaValorAnterior.AutoIncrement = False
				colvarActuaValorAnterior.IsNullable = True
				colvarActuaValorAnterior.IsPrimaryKey = False
				colvarActuaValorAnterior.IsForeignKey = False
				colvarActuaValorAnterior.IsReadOnly = False
				tbl.Columns.Add(colvarActuaValorAnterior)

				Dim colvarActuaDiferenca As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarActuaDiferenca.ColumnName = "ActuaDiferenca"
				colvarActuaDiferenca.DataType = DbType.Double
				colvarActuaDiferenca.MaxLength = 0
				colvarActuaDiferenca.AutoIncrement = False
				colvarActuaDiferenca.IsNullable = True
				colvarActuaDiferenca.IsPrimaryKey = False
				colvarActuaDiferenca.IsForeignKey = False
				colvarActuaDiferenca.IsReadOnly = False
				tbl.Columns.Add(colvarActuaDiferenca)

				Dim colvarActuaDias As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarActuaDias.ColumnName = "ActuaDias"
				colvarActuaDias.DataType = DbType.Int32
				colvarActuaDias.MaxLength = 0
				colvarActuaDias.AutoIncrement = False
				colvarActuaDias.IsNullable = True
				colvarActuaDias.IsPrimaryKey = False
				colvarActuaDias.IsForeignKey = False
				colvarActuaDias.IsReadOnly = False
				tbl.Columns.Add(colvarActuaDias)

				Dim colvarActuaTotal As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarActuaTotal.ColumnName = "ActuaTotal"
				colvarActuaTotal.DataType = DbType.Double
				colvarActuaTotal.MaxLength = 0
				colvarActuaTotal.AutoIncrement = False
				colvarActuaTotal.IsNullable = True
				colvarActuaTotal.IsPrimaryKey = False
				colvarActuaTotal.IsForeignKey = False
				colvarActuaTotal.IsReadOnly = False
				tbl.Columns.Add(colvarActuaTotal)

				Dim colvarDiasRAnosAnteriores As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarDiasRAnosAnteriores.ColumnName = "DiasRAnosAnteriores"
				colvarDiasRAnosAnteriores.DataType = DbType.Int32
				colvarDiasRAnosAnteriores.MaxLength = 0
				colvarDiasRAnosAnteriores.AutoIncrement = False
				colvarDiasRAnosAnteriores.IsNullable = True
				colvarDiasRAnosAnteriores.IsPrimaryKey = False
				colvarDiasRAnosAnteriores.IsForeignKey = False
				colvarDiasRAnosAnteriores.IsReadOnly = False
				tbl.Columns.Add(colvarDiasRAnosAnteriores)

				Dim colvarValorRAnosAnteriores As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarValorRAnosAnteriores.ColumnName = "ValorRAnosAnteriores"
				colvarValorRAnosAnteriores.DataType = DbType.Double
				colvarValorRAnosAnteriores.MaxLength = 0
				colvarValorRAnosAnteriores.AutoIncrement = False
				colvarValorRAnosAnteriores.IsNullable = True
				colvarValorRAnosAnteriores.IsPrimaryKey = False
				colvarValorRAnosAnteriores.IsForeignKey = False
				colvarValorRAnosAnteriores.IsReadOnly = False
				tbl.Columns.Add(colvarValorRAnosAnteriores)

				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarCreatedOn.ColumnName = "CreatedOn"
				' CreatedOn and ModifiedOn are nullable DateTime columns. Their property getters
				' substitute 1 January 1900 when the stored value is null.
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				tbl.Columns.Add(colvarCreatedOn)

				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarCreatedBy.ColumnName = "CreatedBy"
				' AnsiString maps to a non-Unicode character type; 255 is the declared length for
				' both CreatedBy and ModifiedBy.
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 255
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				tbl.Columns.Add(colvarCreatedBy)

				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				tbl.Columns.Add(colvarModifiedOn)

				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 255
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				tbl.Columns.Add(colvarModifiedBy)

				Dim colvarValorDiarioMultiMoeda As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				' This column name contains an underscore, unlike the others; the property and the
				' Columns entry keep exactly that spelling. DbType.[Double] is just the
				' bracket-escaped form of DbType.Double.
				colvarValorDiarioMultiMoeda.ColumnName = "Valor_DiarioMultiMoeda"
				colvarValorDiarioMultiMoeda.DataType = DbType.[Double]
				colvarValorDiarioMultiMoeda.MaxLength = 0
				colvarValorDiarioMultiMoeda.AutoIncrement = False
				colvarValorDiarioMultiMoeda.IsNullable = True
				colvarValorDiarioMultiMoeda.IsPrimaryKey = False
				colvarValorDiarioMultiMoeda.IsForeignKey = False
				colvarValorDiarioMultiMoeda.IsReadOnly = False
				tbl.Columns.Add(colvarValorDiarioMultiMoeda)

				' BaseSchema is assigned before the table is registered with the provider. Once it
				' is set, the Schema property stops calling back into this method.
				BaseSchema = tbl
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosSubsidioRefeicao", tbl)
			End If
		End Sub

		''' <summary>
		''' Returns a SubSonic Query over this table. Because it goes through Schema, it works even
		''' before any instance has been created.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

#End Region

#Region " Props "

		''' <summary>
		''' The key is read as a plain, non-nullable Integer. There is no HasValue companion,
		''' because the schema forbids null for this column.
		''' </summary>
		<XmlAttribute("Pk_VencimentoSubsidioRefeicao")> _
		Public Property Pk_VencimentoSubsidioRefeicao() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoSubsidioRefeicao)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_VencimentoSubsidioRefeicao, value)
			End Set
		End Property

		''' <summary>
		''' Exposes a nullable integer column as a plain Integer. The getter reads Nullable(Of
		''' Integer) and returns 0 when the column is null, so a stored 0 and a null both read as 0;
		''' use Fk_VencimentoHasValue to tell them apart. The setter always stores a real value,
		''' never null.
		''' </summary>
		<XmlAttribute("Fk_Vencimento")> _
		Public Property Fk_Vencimento() As Integer
			Get
				' Assigning Nothing to an Integer gives 0. A null column therefore returns 0,
				' while a stored 42 returns 42.
				Dim taskResult As Integer = Nothing
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
				If (Not temp Is Nothing) Then
					taskResult = CType(temp, Integer)
				End If
				Return taskResult
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Vencimento, value)
			End Set
		End Property

		''' <summary>
		''' XmlIgnore keeps this flag out of XML. After an XML round trip, the attribute value 0 is
		''' written back through the setter, so a column that was null comes back as 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_VencimentoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				' The current value is read before branching so that setting True never overwrites
				' real data. False clears the column to null; True on a null column stores 0; True
				' on a column already holding 7 leaves the 7 in place.
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)

				If Not value Then
					SetColumnValue(Columns.Fk_Vencimento, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.Fk_Vencimento, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Same null-to-0 rule as Fk_Vencimento. For example, a row whose DiasUteis column is null
		''' reads as 0 here while DiasUteisHasValue reads False.
		''' </summary>
		<XmlAttribute("DiasUteis")> _
		Public Property DiasUteis() As Integer
			Get
				Dim taskResult As Integer = Nothing
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasUteis)
				If (Not temp Is Nothing) Then
					taskResult = CType(temp, Integer)
				End If
				Return taskResult
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.DiasUteis, value)
			End Set
		End Property

		''' <summary>
		''' Setting False makes DiasUteis null; setting True restores it to 0 only if it was null.
		''' </summary>
		<XmlIgnore()> _
		Public Property DiasUteisHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.DiasUteis) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasUteis)

				If Not value Then
					SetColumnValue(Columns.DiasUteis, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.DiasUteis, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Double version of the same pattern. A null column reads as 0.0, and a stored 12.5 reads
		''' as 12.5.
		''' </summary>
		<XmlAttribute("ValorTotalDias")> _
		Public Property ValorTotalDias() As Double
			Get
				Dim taskResult As Double = Nothing
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalDias)
				If (Not temp Is Nothing) Then
					taskResult = CType(temp, Double)
				End If
				Return taskResult
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorTotalDias, value)
			End Set
		End Property

		''' <summary>
		''' Reads the column as Nullable(Of Double), so the check sees the true null state rather
		''' than the 0.0 the main getter substitutes.
		''' </summary>
		<XmlIgnore()> _
		Public Property ValorTotalDiasHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalDias) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalDias)

				If Not value Then
					SetColumnValue(Columns.ValorTotalDias, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.ValorTotalDias, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' A null DiasFaltas reads as 0, the same as a row that explicitly recorded zero.
		''' </summary>
		<XmlAttribute("DiasFaltas")> _
		Public Property DiasFaltas() As Integer
			Get
				Dim taskResult As Integer = Nothing
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasFaltas)
				If (Not temp Is Nothing) Then
					taskResult = CType(temp, Integer)
				End If
				Return taskResult
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.DiasFaltas, value)
			End Set
		End Property

		''' <summary>
		''' Setting True on a null DiasFaltas stores 0, making the column non-null without changing
		''' what DiasFaltas reads.
		''' </summary>
		<XmlIgnore()> _
		Public Property DiasFaltasHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.DiasFaltas) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasFaltas)

				If Not value Then
					SetColumnValue(Columns.DiasFaltas, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.DiasFaltas, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' ValorFaltas returns 0.0 for null, so sums over many rows silently treat missing amounts
		''' as zero.
		''' </summary>
		<XmlAttribute("ValorFaltas")> _
		Public Property ValorFaltas() As Double
			Get
				Dim taskResult As Double = Nothing
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFaltas)
				If (Not temp Is Nothing) Then
					taskResult = CType(temp, Double)
				End If
				Return taskResult
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorFaltas, value)
			End Set
		End Property

		''' <summary>
		''' False clears ValorFaltas to null; True fills it with 0 only when it is currently null.
		''' </summary>
		<XmlIgnore()> _
		Public Property ValorFaltasHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ValorFaltas) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFaltas)

				If Not value Then
					SetColumnValue(Columns.ValorFaltas, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.ValorFaltas, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Stored value only; nothing here computes it from ValorTotalDias or ValorFaltas, so
		''' keeping the three columns consistent is up to the caller.
		''' </summary>
		<XmlAttribute("ValorDiasMenosFaltas")> _
		Public Property ValorDiasMenosFaltas() As Double
			Get
				Dim taskResult As Double = Nothing
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDiasMenosFaltas)
				If (Not temp Is Nothing) Then
					taskResult = CType(temp, Double)
				End If
				Return taskResult
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorDiasMenosFaltas, value)
			End Set
		End Property

		''' <summary>
		''' Same HasValue rule as the other Double columns: True on a null column writes 0; True on
		''' an existing value leaves it untouched.
		''' </summary>
		<XmlIgnore()> _
		Public Property ValorDiasMenosFaltasHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ValorDiasMenosFaltas) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDiasMenosFaltas)

				If Not value Then
					SetColumnValue(Columns.ValorDiasMenosFaltas, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.ValorDiasMenosFaltas, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' DiasR follows the nullable-Integer pattern: null reads as 0.
		''' </summary>
		<XmlAttribute("DiasR")> _
		Public Property DiasR() As Integer
			Get
				Dim taskResult As Integer = Nothing
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasR)
				If (Not temp Is Nothing) Then
					taskResult = CType(temp, Integer)
				End If
				Return taskResult
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.DiasR, value)
			End Set
		End Property

		''' <summary>
		''' Use this flag rather than comparing DiasR with 0 to detect a missing value.
		''' </summary>
		<XmlIgnore()> _
		Public Property DiasRHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.DiasR) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasR)

				If Not value Then
					SetColumnValue(Columns.DiasR, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.DiasR, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' ValorR follows the nullable-Double pattern: null reads as 0.0.
		''' </summary>
		<XmlAttribute("ValorR")> _
		Public Property ValorR() As Double
			Get
				Dim taskResult As Double = Nothing
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorR)
				If (Not temp Is Nothing) Then
					taskResult = CType(temp, Double)
				End If
				Return taskResult
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorR, value)
			End Set
		End Property

		''' <summary>
		''' Setting False stores Nothing through SetColumnValue, which leaves the column null.
		''' </summary>
		<XmlIgnore()> _
		Public Property ValorRHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ValorR) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorR)

				If Not value Then
					SetColumnValue(Columns.ValorR, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.ValorR, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable Double with the same 0.0 substitution for null.
		''' </summary>
		<XmlAttribute("ActuaValorActual")> _
		Public Property ActuaValorActual() As Double
			Get
				Dim taskResult As Double = Nothing
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ActuaValorActual)
				If (Not temp Is Nothing) Then
					taskResult = CType(temp, Double)
				End If
				Return taskResult
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ActuaValorActual, value)
			End Set
		End Property

		''' <summary>
		''' Reports whether ActuaValorActual is stored, independently of the 0.0 its getter returns
		''' for null.
		''' </summary>
		<XmlIgnore()> _
		Public Property ActuaValorActualHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ActuaValorActual) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ActuaValorActual)

				If Not value Then
					SetColumnValue(Columns.ActuaValorActual, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.ActuaValorActual, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Stored independently of ActuaValorActual; nothing in this class keeps the two values in
		''' step.
		''' </summary>
		<XmlAttribute("ActuaValorAnterior")> _
		Public Property ActuaValorAnterior() As Double
			Get
				Dim taskResult As Double = Nothing
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ActuaValorAnterior)
				If (Not temp Is Nothing) Then
					taskResult = CType(temp, Double)
				End If
				Return taskResult
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ActuaValorAnterior, value)
			End Set
		End Property

		''' <summary>
		''' Same HasValue rule: True writes 0 only into a null column.
		''' </summary>
		<XmlIgnore()> _
		Public Property ActuaValorAnteriorHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ActuaValorAnterior) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ActuaValorAnterior)

				If Not value Then
					SetColumnValue(Columns.ActuaValorAnterior, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.ActuaValorAnterior, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Stored value only; nothing here derives it from ActuaValorActual and ActuaValorAnterior.
		''' </summary>
		<XmlAttribute("ActuaDiferenca")> _
		Public Property ActuaDiferenca() As Double
			Get
				Dim taskResult As Double = Nothing
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ActuaDiferenca)
				If (Not temp Is Nothing) Then
					taskResult = CType(temp, Double)
				End If
				Return taskResult
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ActuaDiferenca, value)
			End Set
		End Property

		''' <summary>
		''' Lets callers tell an unset ActuaDiferenca apart from a stored 0.0.
		''' </summary>
		<XmlIgnore()> _
		Public Property ActuaDiferencaHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ActuaDiferenca) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ActuaDiferenca)

				If Not value Then
					SetColumnValue(Columns.ActuaDiferenca, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.ActuaDiferenca, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable Integer; a null column reads as 0.
		''' </summary>
		<XmlAttribute("ActuaDias")> _
		Public Property ActuaDias() As Integer
			Get
				Dim taskResult As Integer = Nothing
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.ActuaDias)
				If (Not temp Is Nothing) Then
					taskResult = CType(temp, Integer)
				End If
				Return taskResult
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.ActuaDias, value)
			End Set
		End Property

		''' <summary>
		''' False clears ActuaDias to null; True writes 0 only into a null column.
		''' </summary>
		<XmlIgnore()> _
		Public Property ActuaDiasHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.ActuaDias) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.ActuaDias)

				If Not value Then
					SetColumnValue(Columns.ActuaDias, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.ActuaDias, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable Double; a null column reads as 0.0.
		''' </summary>
		<XmlAttribute("ActuaTotal")> _
		Public Property ActuaTotal() As Double
			Get
				Dim taskResult As Double = Nothing
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ActuaTotal)
				If (Not temp Is Nothing) Then
					taskResult = CType(temp, Double)
				End If
				Return taskResult
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ActuaTotal, value)
			End Set
		End Property

		''' <summary>
		''' Same HasValue rule as the other Double columns.
		''' </summary>
		<XmlIgnore()> _
		Public Property ActuaTotalHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ActuaTotal) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ActuaTotal)

				If Not value Then
					SetColumnValue(Columns.ActuaTotal, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.ActuaTotal, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable Integer; a null column reads as 0.
		''' </summary>
		<XmlAttribute("DiasRAnosAnteriores")> _
		Public Property DiasRAnosAnteriores() As Integer
			Get
				Dim taskResult As Integer = Nothing
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasRAnosAnteriores)
				If (Not temp Is Nothing) Then
					taskResult = CType(temp, Integer)
				End If
				Return taskResult
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.DiasRAnosAnteriores, value)
			End Set
		End Property

		''' <summary>
		''' True on a null DiasRAnosAnteriores stores 0; True on an existing value changes nothing.
		''' </summary>
		<XmlIgnore()> _
		Public Property DiasRAnosAnterioresHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.DiasRAnosAnteriores) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasRAnosAnteriores)

				If Not value Then
					SetColumnValue(Columns.DiasRAnosAnteriores, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.DiasRAnosAnteriores, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' Nullable Double; a null column reads as 0.0.
		''' </summary>
		<XmlAttribute("ValorRAnosAnteriores")> _
		Public Property ValorRAnosAnteriores() As Double
			Get
				Dim taskResult As Double = Nothing
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRAnosAnteriores)
				If (Not temp Is Nothing) Then
					taskResult = CType(temp, Double)
				End If
				Return taskResult
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorRAnosAnteriores, value)
			End Set
		End Property

		''' <summary>
		''' Reports null state that the ValorRAnosAnteriores getter hides behind 0.0.
		''' </summary>
		<XmlIgnore()> _
		Public Property ValorRAnosAnterioresHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ValorRAnosAnteriores) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRAnosAnteriores)

				If Not value Then
					SetColumnValue(Columns.ValorRAnosAnteriores, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.ValorRAnosAnteriores, 0)
				End If
			End Set
		End Property

		''' <summary>
		''' A null column reads as 1 January 1900 rather than DateTime's default of 1 January 0001.
		''' The initial Nothing is overwritten in both branches.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim taskResult As DateTime = Nothing
				Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If (temp Is Nothing) Then
					taskResult = New DateTime(1900, 1, 1)
				Else
					taskResult = CType(temp, DateTime)
				End If
				Return taskResult
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property

		''' <summary>
		''' Setting True on a null CreatedOn stores 1 January 1900, the same date the getter already
		''' reported. The reading does not change, but the flag flips to True and the placeholder
		''' becomes a real stored value.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' The string is passed straight through with no placeholder for null, unlike the date
		''' properties, and it has no HasValue companion.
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
		''' Same placeholder rule as CreatedOn: a null ModifiedOn reads as 1 January 1900.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim taskResult As DateTime = Nothing
				Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If (temp Is Nothing) Then
					taskResult = New DateTime(1900, 1, 1)
				Else
					taskResult = CType(temp, DateTime)
				End If
				Return taskResult
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property

		''' <summary>
		''' True on a null ModifiedOn stores 1 January 1900; False clears it to null.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		''' <summary>
		''' Passed straight through like CreatedBy.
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
		''' The XML attribute name keeps the underscore spelling of the database column. A null
		''' value reads as 0.0.
		''' </summary>
		<XmlAttribute("Valor_DiarioMultiMoeda")> _
		Public Property Valor_DiarioMultiMoeda() As Double
			Get
				Dim taskResult As Double = Nothing
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor_DiarioMultiMoeda)
				If (Not temp Is Nothing) Then
					taskResult = CType(temp, Double)
				End If
				Return taskResult
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Valor_DiarioMultiMoeda, value)
			End Set
		End Property

		''' <summary>
		''' Same HasValue rule as the other Double columns.
		''' </summary>
		<XmlIgnore()> _
		Public Property Valor_DiarioMultiMoedaHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Valor_DiarioMultiMoeda) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor_DiarioMultiMoeda)

				If Not value Then
					SetColumnValue(Columns.Valor_DiarioMultiMoeda, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.Valor_DiarioMultiMoeda, 0)
				End If
			End Set
		End Property

#End Region

#Region " Columns Struct "

		''' <summary>
		''' Holds the database column names that every property uses to reach the base column store.
		''' Each string must stay identical to the ColumnName set when the schema is built: the
		''' field Pk_VencimentoSubsidioRefeicao, for example, holds "PK_VencimentoSubsidioRefeicao"
		''' in capitals.
		''' </summary>
		Public Structure Columns

			''' <summary>
			''' Visual Basic requires a Structure to declare at least one instance member; this
			''' field exists only to satisfy that rule.
			''' </summary>
			Dim x As Integer

			Public Shared Pk_VencimentoSubsidioRefeicao As String = "PK_VencimentoSubsidioRefeicao"

			Public Shared Fk_Vencimento As String = "FK_Vencimento"

			Public Shared DiasUteis As String = "DiasUteis"

			Public Shared ValorTotalDias As String = "ValorTotalDias"

			Public Shared DiasFaltas As String = "DiasFaltas"

			Public Shared ValorFaltas As String = "ValorFaltas"

			Public Shared ValorDiasMenosFaltas As String = "ValorDiasMenosFaltas"

			Public Shared DiasR As String = "DiasR"

			Public Shared ValorR As String = "ValorR"

			Public Shared ActuaValorActual As String = "ActuaValorActual"

			Public Shared ActuaValorAnterior As String = "ActuaValorAnterior"

			Public Shared ActuaDiferenca As String = "ActuaDiferenca"

			Public Shared ActuaDias As String = "ActuaDias"

			Public Shared ActuaTotal As String = "ActuaTotal"

			Public Shared DiasRAnosAnteriores As String = "DiasRAnosAnteriores"

			Public Shared ValorRAnosAnteriores As String = "ValorRAnosAnteriores"

			Public Shared CreatedOn As String = "CreatedOn"

			Public Shared CreatedBy As String = "CreatedBy"

			Public Shared ModifiedOn As String = "ModifiedOn"

			Public Shared ModifiedBy As String = "ModifiedBy"

			Public Shared Valor_DiarioMultiMoeda As String = "Valor_DiarioMultiMoeda"

		End Structure

#End Region

#Region " Shared Insert "

		''' <summary>
		''' Creates and saves a new row from the arguments. Every nullable column receives a value,
		''' so none stays null: passing 0 for varDiasFaltas stores 0, not null. The key is not set
		''' because the database assigns it, and this method returns nothing, so the caller does not
		''' learn the new key from it.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varDiasUteis As Integer, ByVal varValorTotalDias As Double, ByVal varDiasFaltas As Integer, ByVal varValorFaltas As Double, ByVal varValorDiasMenosFaltas As Double, ByVal varDiasR As Integer, ByVal varValorR As Double, ByVal varActuaValorActual As Double, ByVal varActuaValorAnterior As Double, ByVal varActuaDiferenca As Double, ByVal varActuaDias As Integer, ByVal varActuaTotal As Double, ByVal varDiasRAnosAnteriores As Integer, ByVal varValorRAnosAnteriores As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varValor_DiarioMultiMoeda As Double)
			' The parameterless constructor runs SetDefaults and MarkNew, so the Save below takes
			' the insert path.
			Dim item As New VencimentosSubsidioRefeicao()

			item.Fk_Vencimento = varFk_Vencimento

			item.DiasUteis = varDiasUteis

			item.ValorTotalDias = varValorTotalDias

			item.DiasFaltas = varDiasFaltas

			item.ValorFaltas = varValorFaltas

			item.ValorDiasMenosFaltas = varValorDiasMenosFaltas

			item.DiasR = varDiasR

			item.ValorR = varValorR

			item.ActuaValorActual = varActuaValorActual

			item.ActuaValorAnterior = varActuaValorAnterior

			item.ActuaDiferenca = varActuaDiferenca

			item.ActuaDias = varActuaDias

			item.ActuaTotal = varActuaTotal

			item.DiasRAnosAnteriores = varDiasRAnosAnteriores

			item.ValorRAnosAnteriores = varValorRAnosAnteriores

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			item.Valor_DiarioMultiMoeda = varValor_DiarioMultiMoeda

			' Inside a web request, the saving user's name comes from HttpContext.Current.User;
			' outside one, for example in a service or test, it comes from the current thread's
			' principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

#End Region

#Region " Shared Update "

		''' <summary>
		''' Overwrites an existing row without loading it first. All columns, including CreatedOn
		''' and CreatedBy, take the argument values, so callers must pass the current values for any
		''' column they do not mean to change.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_VencimentoSubsidioRefeicao As Integer, ByVal varFk_Vencimento As Integer, ByVal varDiasUteis As Integer, ByVal varValorTotalDias As Double, ByVal varDiasFaltas As Integer, ByVal varValorFaltas As Double, ByVal varValorDiasMenosFaltas As Double, ByVal varDiasR As Integer, ByVal varValorR As Double, ByVal varActuaValorActual As Double, ByVal varActuaValorAnterior As Double, ByVal varActuaDiferenca As Double, ByVal varActuaDias As Integer, ByVal varActuaTotal As Double, ByVal varDiasRAnosAnteriores As Integer, ByVal varValorRAnosAnteriores As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varValor_DiarioMultiMoeda As Double)
			' New() marks the object as new, which is why IsNew is reset before saving.
			Dim item As New VencimentosSubsidioRefeicao()

			' The key identifies which row the update targets; every other assignment below
			' supplies replacement data.
			item.Pk_VencimentoSubsidioRefeicao = varPk_VencimentoSubsidioRefeicao

			item.Fk_Vencimento = varFk_Vencimento

			item.DiasUteis = varDiasUteis

			item.ValorTotalDias = varValorTotalDias

			item.DiasFaltas = varDiasFaltas

			item.ValorFaltas = varValorFaltas

			item.ValorDiasMenosFaltas = varValorDiasMenosFaltas

			item.DiasR = varDiasR

			item.ValorR = varValorR

			item.ActuaValorActual = varActuaValorActual

			item.ActuaValorAnterior = varActuaValorAnterior

			item.ActuaDiferenca = varActuaDiferenca

			item.ActuaDias = varActuaDias

			item.ActuaTotal = varActuaTotal

			item.DiasRAnosAnteriores = varDiasRAnosAnteriores

			item.ValorRAnosAnteriores = varValorRAnosAnteriores

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			item.Valor_DiarioMultiMoeda = varValor_DiarioMultiMoeda

			' Without this line, Save would follow the new-row path and insert a second row. With
			' IsNew False, it takes the update path for the key set above.
			item.IsNew = False

			' Same identity choice as in Insert: the web user when a request context exists,
			' otherwise the thread principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

#End Region

#Region " Typed Columns "

		''' <summary>
		''' Each typed column accessor reads Schema.Columns by position, and the positions follow
		''' the Add order in the schema builder. Going through Schema also builds the schema if it
		''' is not yet built.
		''' </summary>
		Public Shared ReadOnly Property Pk_VencimentoSubsidioRefeicaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
			Get
				' Index 1 is FK_Vencimento, the second column added.
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property DiasUteisColumn() As TableSchema.TableColumn
			Get
				' Index 2 is DiasUteis.
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property ValorTotalDiasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property DiasFaltasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property ValorFaltasColumn() As TableSchema.TableColumn
			Get
				' Index 5 is ValorFaltas. Moving a column in the schema builder would make this
				' return a different column without any error.
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property ValorDiasMenosFaltasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property

		Public Shared ReadOnly Property DiasRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property

		Public Shared ReadOnly Property ValorRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property

		Public Shared ReadOnly Property ActuaValorActualColumn() As TableSchema.TableColumn
			Get
				' Index 9 is ActuaValorActual, the first of the five Actua columns.
				Return Schema.Columns(9)
			End Get
		End Property

		Public Shared ReadOnly Property ActuaValorAnteriorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property

		Public Shared ReadOnly Property ActuaDiferencaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property

		Public Shared ReadOnly Property ActuaDiasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property

		Public Shared ReadOnly Property ActuaTotalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property

		Public Shared ReadOnly Property DiasRAnosAnterioresColumn() As TableSchema.TableColumn
			Get
				' Index 14 is DiasRAnosAnteriores.
				Return Schema.Columns(14)
			End Get
		End Property

		Public Shared ReadOnly Property ValorRAnosAnterioresColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Index 16 is CreatedOn, the first of the four audit columns.
				Return Schema.Columns(16)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property

		Public Shared ReadOnly Property Valor_DiarioMultiMoedaColumn() As TableSchema.TableColumn
			Get
				' Index 20 is the last position, matching the 21 columns added to the schema.
				Return Schema.Columns(20)
			End Get
		End Property
#End Region

	End Class
End Namespace
