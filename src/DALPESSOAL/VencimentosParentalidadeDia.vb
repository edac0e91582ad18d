' Maps the VencimentosParentalidadeDias table onto a SubSonic active record, and adds a collection
' class for VencimentosParentalidadeFalta items that can trim itself in memory. The record class
' builds its table schema once, on first use, and registers it with the named data provider. Each
' column is then read and written through GetColumnValue and SetColumnValue, keyed by the name
' strings in the Columns structure. Most nullable columns appear as a plain-typed property plus a
' HasValue companion, which tells a stored null apart from a zero or placeholder. The static
' Insert and Update methods fill a fresh record from their arguments and save it under the current
' identity name.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports LorroTix.DALPESSOAL


Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the VencimentosParentalidadeFalta class.
	''' </summary>
	<Serializable()> _
	Public Class VencimentosParentalidadeFaltaCollection
		Inherits ActiveList(Of VencimentosParentalidadeFalta, VencimentosParentalidadeFaltaCollection)
		' Methods
		Public Function Filter() As VencimentosParentalidadeFaltaCollection
			' Walks from the last item to the first. Removing the item at index i only shifts
			' entries above i, and those have already been visited. A forward loop would skip the
			' element that slides into the removed slot.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As VencimentosParentalidadeFalta = Me(i)
				' Conditions combine as AND: an item stays only if it passes every Equals
				' condition. For example, with wheres Tipo = 1 and Dias = 5, an item with Tipo 1
				' and Dias 3 fails the second condition and is removed.
				For Each condition As Where In Me.wheres
					' Reset for each condition, so one condition's outcome never carries over to
					' the next.
					Dim shouldRemove As Boolean = False
					' The condition's ColumnName is looked up as a public property name on the
					' item, so it has to match that property's name, ignoring case.
					Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(condition.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
					' Properties that cannot be read are skipped, so a condition on one of them
					' never removes an item.
					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, Nothing)
						' Only Equals is enforced here. Any other comparison leaves the item in
						' place whatever its value.
						Select Case condition.Comparison
							Case SubSonic.Comparison.Equals
								' Object.Equals compares the boxed values by type as well as by
								' value. A condition holding a Long 5 does not match an Integer
								' property holding 5, so the parameter must carry the property's
								' exact type.
								If Not Object.Equals(val, condition.ParameterValue) Then
									shouldRemove = True
								End If
							Case Else
						End Select
					End If
					If shouldRemove Then
						Me.Remove(item)
						' Once the item is gone, its remaining conditions are not checked, and the
						' outer loop moves on to index i - 1.
						Exit For
					End If
				Next
			Next
			' Filters in place and returns the same instance, so calls can be chained. The removed
			' items are not kept anywhere.
			Return Me
		End Function
    End Class

	''' <summary>
	''' This is an ActiveRecord class which wraps the VencimentosParentalidadeDias table.
	''' </summary>
	<Serializable()> _
	Public Class VencimentosParentalidadeDia
		Inherits ActiveRecord(Of VencimentosParentalidadeDia)

		#Region ".ctors and Default Settings"

		''' <summary>
		''' Builds the schema, applies the defaults, then marks the record new so that a later Save
		''' inserts it.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Unlike the parameterless constructor, this one never calls SetDefaults. True applies
		''' ForceDefaults instead. False leaves the columns with neither default step before the
		''' record is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		''' <summary>
		''' Kept as a separate step so the constructors that load a row share one defaults call
		''' before their load.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' SetSQLProps runs first so the schema exists before LoadByKey fetches the row for this
		''' primary key. Defaults are set before the load, so any column the load fills overwrites
		''' its default.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads by an arbitrary column. columnName should be one of the strings in the Columns
		''' structure so it matches a column in the schema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' Shared entry point used by every constructor and by the Schema property. The
		''' IsSchemaInitialized guard makes repeated calls cheap.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

#End Region

		#Region "Schema and Query Accessor"

		''' <summary>
		''' Lazily builds the schema on first access. The typed column accessors and CreateQuery go
		''' through here, so they work even before any instance has been constructed.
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
			' This guard keeps later constructor calls from rebuilding the schema and registering
			' it with the provider again.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosParentalidadeDias", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_VencimentoParentalidadeDias As TableSchema.TableColumn
				' Columns are added in a fixed order that the typed column accessors rely on by
				' index: the primary key is 0, FK_VencimentoParentalidade is 1, and so on up to
				' ModifiedBy at 11. Inserting a column earlier in this list shifts every later
				' index.
				colvarPk_VencimentoParentalidadeDias = New TableSchema.TableColumn(schema)
				colvarPk_VencimentoParentalidadeDias.ColumnName = "PK_VencimentoParentalidadeDias"
				colvarPk_VencimentoParentalidadeDias.DataType = DbType.Int32
				colvarPk_VencimentoParentalidadeDias.MaxLength = 0
				' An auto-increment key. The database supplies its value, which is why Insert
				' never assigns Pk_VencimentoParentalidadeDias.
				colvarPk_VencimentoParentalidadeDias.AutoIncrement = true
				colvarPk_VencimentoParentalidadeDias.IsNullable = false
				colvarPk_VencimentoParentalidadeDias.IsPrimaryKey = true
				colvarPk_VencimentoParentalidadeDias.IsForeignKey = false
				colvarPk_VencimentoParentalidadeDias.IsReadOnly = false
				schema.Columns.Add(colvarPk_VencimentoParentalidadeDias)
				
				Dim colvarFk_VencimentoParentalidade As TableSchema.TableColumn
				colvarFk_VencimentoParentalidade = New TableSchema.TableColumn(schema)
				colvarFk_VencimentoParentalidade.ColumnName = "FK_VencimentoParentalidade"
				colvarFk_VencimentoParentalidade.DataType = DbType.Int32
				colvarFk_VencimentoParentalidade.MaxLength = 0
				colvarFk_VencimentoParentalidade.AutoIncrement = false
				colvarFk_VencimentoParentalidade.IsNullable = true
				colvarFk_VencimentoParentalidade.IsPrimaryKey = false
				' Although it is named as a foreign key, the schema flags it as an ordinary
				' column, so no relation is declared for it here.
				colvarFk_VencimentoParentalidade.IsForeignKey = false
				colvarFk_VencimentoParentalidade.IsReadOnly = false
				schema.Columns.Add(colvarFk_VencimentoParentalidade)
				
				Dim colvarTipo As TableSchema.TableColumn
				colvarTipo = New TableSchema.TableColumn(schema)
				colvarTipo.ColumnName = "Tipo"
				colvarTipo.DataType = DbType.Int32
				colvarTipo.MaxLength = 0
				colvarTipo.AutoIncrement = false
				colvarTipo.IsNullable = true
				colvarTipo.IsPrimaryKey = false
				colvarTipo.IsForeignKey = false
				colvarTipo.IsReadOnly = false
				schema.Columns.Add(colvarTipo)
				
				Dim colvarDias As TableSchema.TableColumn
				colvarDias = New TableSchema.TableColumn(schema)
				colvarDias.ColumnName = "Dias"
				colvarDias.DataType = DbType.Int32
				colvarDias.MaxLength = 0
				colvarDias.AutoIncrement = false
				colvarDias.IsNullable = true
				colvarDias.IsPrimaryKey = false
				colvarDias.IsForeignKey = false
				colvarDias.IsReadOnly = false
				schema.Columns.Add(colvarDias)
				
				Dim colvarValorBruto As TableSchema.TableColumn
				colvarValorBruto = New TableSchema.TableColumn(schema)
				colvarValorBruto.ColumnName = "ValorBruto"
				colvarValorBruto.DataType = DbType.Double
				colvarValorBruto.MaxLength = 0
				colvarValorBruto.AutoIncrement = false
				colvarValorBruto.IsNullable = true
				colvarValorBruto.IsPrimaryKey = false
				colvarValorBruto.IsForeignKey = false
				colvarValorBruto.IsReadOnly = false
				schema.Columns.Add(colvarValorBruto)
				
				Dim colvarValorVencimento As TableSchema.TableColumn
				colvarValorVencimento = New TableSchema.TableColumn(schema)
				colvarValorVencimento.ColumnName = "ValorVencimento"
				colvarValorVencimento.DataType = DbType.Double
				colvarValorVencimento.MaxLength = 0
				colvarValorVencimento.AutoIncrement = false
				colvarValorVencimento.IsNullable = true
				colvarValorVencimento.IsPrimaryKey = false
				colvarValorVencimento.IsForeignKey = false
				colvarValorVencimento.IsReadOnly = false
				schema.Columns.Add(colvarValorVencimento)
				
				Dim colvarTaxaSubsidio As TableSchema.TableColumn
				colvarTaxaSubsidio = New TableSchema.TableColumn(schema)
				colvarTaxaSubsidio.ColumnName = "TaxaSubsidio"
				colvarTaxaSubsidio.DataType = DbType.Double
				colvarTaxaSubsidio.MaxLength = 0
				colvarTaxaSubsidio.AutoIncrement = false
				colvarTaxaSubsidio.IsNullable = true
				colvarTaxaSubsidio.IsPrimaryKey = false
				colvarTaxaSubsidio.IsForeignKey = false
				colvarTaxaSubsidio.IsReadOnly = false
				schema.Columns.Add(colvarTaxaSubsidio)
				
				Dim colvarValorIliquido As TableSchema.TableColumn
				colvarValorIliquido = New TableSchema.TableColumn(schema)
				colvarValorIliquido.ColumnName = "ValorIliquido"
				colvarValorIliquido.DataType = DbType.Double
				colvarValorIliquido.MaxLength = 0
				colvarValorIliquido.AutoIncrement = false
				colvarValorIliquido.IsNullable = true
				colvarValorIliquido.IsPrimaryKey = false
				colvarValorIliquido.IsForeignKey = false
				colvarValorIliquido.IsReadOnly = false
				schema.Columns.Add(colvarValorIliquido)
				
				Dim colvarCreatedOn As TableSchema.TableColumn
				colvarCreatedOn = New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn
				colvarCreatedBy = New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' String columns carry a length limit of 255. The numeric and date columns use 0
				' because length does not apply to them.
				colvarCreatedBy.MaxLength = 255
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn
				colvarModifiedOn = New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn
				colvarModifiedBy = New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 255
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				schema.Columns.Add(colvarModifiedBy)
				
				' Once BaseSchema is set, the Schema property stops calling SetSQLProps.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosParentalidadeDias", schema)
			End If
		End Sub
		
		''' <summary>
		''' Each call returns a new Query over this table, built from the shared schema.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region	

		#Region "Props"
		
		''' <summary>
		''' The key column is not nullable, so it is read straight as Integer and has no HasValue
		''' companion.
		''' </summary>
		<XmlAttribute("Pk_VencimentoParentalidadeDias")>
		Public Property Pk_VencimentoParentalidadeDias() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoParentalidadeDias)
			End Get
			Set(ByVal value as Integer)
				SetColumnValue(Columns.Pk_VencimentoParentalidadeDias, value)
			End Set
		End Property

		<XmlAttribute("Fk_VencimentoParentalidade")>
		Public Property Fk_VencimentoParentalidade() As Integer
			Get
				' A null column comes back as Nothing, which for Integer is 0. Read
				' Fk_VencimentoParentalidadeHasValue to tell a null apart from a stored 0.
				Dim colvalue as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_VencimentoParentalidade)
				If Not colvalue.HasValue Then
					return nothing
				Else
					return colvalue.Value
				End If
			End Get
			Set(ByVal value as Integer)
				SetColumnValue(Columns.Fk_VencimentoParentalidade, value)
			End Set
		End Property		
		
		''' <summary>
		''' XmlIgnore keeps this companion out of XML serialization; only the value property becomes
		''' an attribute.
		''' </summary>
		<XmlIgnore()>
		Public Property Fk_VencimentoParentalidadeHasValue() As Boolean
	        Get
	            Dim colvalue as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_VencimentoParentalidade)
				If colvalue.HasValue Then
					Return true
				Else
					Return false
				End If
	        End Get
	        Set(value As Boolean)
	            Dim colvalue as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_VencimentoParentalidade)
	            ' False writes null. True writes 0 only when the column is currently null and
	            ' otherwise keeps the existing value.
	            If not value Then
	                SetColumnValue(Columns.Fk_VencimentoParentalidade, nothing)
				ElseIf value And Not colvalue.HasValue Then
					SetColumnValue(Columns.Fk_VencimentoParentalidade, 0)
	            End If
	        End Set
	    End Property
		
		<XmlAttribute("Tipo")>
		Public Property Tipo() As Integer
			Get
				' As with the other nullable Integer getters, null reads as 0 here.
				Dim colvalue as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Tipo)
				If Not colvalue.HasValue Then
					return nothing
				Else
					return colvalue.Value
				End If
			End Get
			Set(ByVal value as Integer)
				SetColumnValue(Columns.Tipo, value)
			End Set
		End Property		
		
		<XmlIgnore()>
		Public Property TipoHasValue() As Boolean
	        Get
	            Dim colvalue as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Tipo)
				If colvalue.HasValue Then
					Return true
				Else
					Return false
				End If
	        End Get
	        Set(value As Boolean)
	            ' Example: Tipo is null and TipoHasValue is set to True, so Tipo becomes 0. If
	            ' Tipo held 4, it stays 4.
	            Dim colvalue as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Tipo)
	            If not value Then
	                SetColumnValue(Columns.Tipo, nothing)
				ElseIf value And Not colvalue.HasValue Then
					SetColumnValue(Columns.Tipo, 0)
	            End If
	        End Set
	    End Property
		
		<XmlAttribute("Dias")>
		Public Property Dias() As Integer
			Get
				' A null Dias and a stored 0 both read as 0; DiasHasValue separates the two cases.
				Dim colvalue as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Dias)
				If Not colvalue.HasValue Then
					return nothing
				Else
					return colvalue.Value
				End If
			End Get
			Set(ByVal value as Integer)
				SetColumnValue(Columns.Dias, value)
			End Set
		End Property		
		
		<XmlIgnore()>
		Public Property DiasHasValue() As Boolean
	        Get
	            Dim colvalue as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Dias)
				If colvalue.HasValue Then
					Return true
				Else
					Return false
				End If
	        End Get
	        Set(value As Boolean)
	            Dim colvalue as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Dias)
	            If not value Then
	                SetColumnValue(Columns.Dias, nothing)
				ElseIf value And Not colvalue.HasValue Then
					SetColumnValue(Columns.Dias, 0)
	            End If
	        End Set
	    End Property
		
		<XmlAttribute("ValorBruto")>
		Public Property ValorBruto() As Double
			Get
				' For Double, Nothing is 0.0, so a null ValorBruto reads as 0.0.
				Dim colvalue as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorBruto)
				If Not colvalue.HasValue Then
					return nothing
				Else
					return colvalue.Value
				End If
			End Get
			Set(ByVal value as Double)
				SetColumnValue(Columns.ValorBruto, value)
			End Set
		End Property		
		
		<XmlIgnore()>
		Public Property ValorBrutoHasValue() As Boolean
	        Get
	            Dim colvalue as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorBruto)
				If colvalue.HasValue Then
					Return true
				Else
					Return false
				End If
	        End Get
	        Set(value As Boolean)
	            Dim colvalue as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorBruto)
	            ' Setting False clears the stored amount to null even when it held a value.
	            If not value Then
	                SetColumnValue(Columns.ValorBruto, nothing)
				ElseIf value And Not colvalue.HasValue Then
					SetColumnValue(Columns.ValorBruto, 0)
	            End If
	        End Set
	    End Property
		
		<XmlAttribute("ValorVencimento")>
		Public Property ValorVencimento() As Double
			Get
				' A null reads as 0.0, the same as a stored zero; ValorVencimentoHasValue tells
				' them apart.
				Dim colvalue as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorVencimento)
				If Not colvalue.HasValue Then
					return nothing
				Else
					return colvalue.Value
				End If
			End Get
			Set(ByVal value as Double)
				SetColumnValue(Columns.ValorVencimento, value)
			End Set
		End Property		
		
		<XmlIgnore()>
		Public Property ValorVencimentoHasValue() As Boolean
	        Get
	            Dim colvalue as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorVencimento)
				If colvalue.HasValue Then
					Return true
				Else
					Return false
				End If
	        End Get
	        Set(value As Boolean)
	            Dim colvalue as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorVencimento)
	            If not value Then
	                SetColumnValue(Columns.ValorVencimento, nothing)
				ElseIf value And Not colvalue.HasValue Then
					SetColumnValue(Columns.ValorVencimento, 0)
	            End If
	        End Set
	    End Property
		
		<XmlAttribute("TaxaSubsidio")>
		Public Property TaxaSubsidio() As Double
			Get
				' Same null-to-0.0 mapping as the other Double columns.
				Dim colvalue as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaSubsidio)
				If Not colvalue.HasValue Then
					return nothing
				Else
					return colvalue.Value
				End If
			End Get
			Set(ByVal value as Double)
				SetColumnValue(Columns.TaxaSubsidio, value)
			End Set
		End Property		
		
		<XmlIgnore()>
		Public Property TaxaSubsidioHasValue() As Boolean
	        Get
	            Dim colvalue as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaSubsidio)
				If colvalue.HasValue Then
					Return true
				Else
					Return false
				End If
	        End Get
	        Set(value As Boolean)
	            Dim colvalue as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaSubsidio)
	            ' True on a null column stores 0.0, which the getter then reports as a real value.
	            If not value Then
	                SetColumnValue(Columns.TaxaSubsidio, nothing)
				ElseIf value And Not colvalue.HasValue Then
					SetColumnValue(Columns.TaxaSubsidio, 0)
	            End If
	        End Set
	    End Property
		
		<XmlAttribute("ValorIliquido")>
		Public Property ValorIliquido() As Double
			Get
				' A null reads as 0.0; ValorIliquidoHasValue tells whether anything is stored.
				Dim colvalue as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorIliquido)
				If Not colvalue.HasValue Then
					return nothing
				Else
					return colvalue.Value
				End If
			End Get
			Set(ByVal value as Double)
				SetColumnValue(Columns.ValorIliquido, value)
			End Set
		End Property		
		
		<XmlIgnore()>
		Public Property ValorIliquidoHasValue() As Boolean
	        Get
	            Dim colvalue as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorIliquido)
				If colvalue.HasValue Then
					Return true
				Else
					Return false
				End If
	        End Get
	        Set(value As Boolean)
	            Dim colvalue as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorIliquido)
	            If not value Then
	                SetColumnValue(Columns.ValorIliquido, nothing)
				ElseIf value And Not colvalue.HasValue Then
					SetColumnValue(Columns.ValorIliquido, 0)
	            End If
	        End Set
	    End Property
		
		<XmlAttribute("CreatedOn")>
		Public Property CreatedOn() As DateTime
			Get
				' A null date reads as the fixed placeholder DateTime built in the getter, never
				' as Nothing. Use CreatedOnHasValue to tell whether a date is really stored.
				Dim colvalue as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not colvalue.HasValue Then
					return new DateTime(1900,1,1)
				Else
					return colvalue.Value
				End If
			End Get
			Set(ByVal value as DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property		
		
		<XmlIgnore()>
		Public Property CreatedOnHasValue() As Boolean
	        Get
	            Dim colvalue as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If colvalue.HasValue Then
					Return true
				Else
					Return false
				End If
	        End Get
	        Set(value As Boolean)
	            Dim colvalue as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
	            If not value Then
	                SetColumnValue(Columns.CreatedOn, nothing)
				ElseIf value And Not colvalue.HasValue Then
					' True on a null CreatedOn stores the same placeholder the getter returns, so
					' getter and companion agree after this call.
					SetColumnValue(Columns.CreatedOn, new DateTime(1900,1,1))
	            End If
	        End Set
	    End Property
		
		<XmlAttribute("CreatedBy")>
		Public Property CreatedBy() As String
			Get
				' String columns have no companion. A null column comes back directly as Nothing.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value as String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")>
		Public Property ModifiedOn() As DateTime
			Get
				' A null ModifiedOn reads as the same placeholder DateTime as CreatedOn does.
				Dim colvalue as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not colvalue.HasValue Then
					return new DateTime(1900,1,1)
				Else
					return colvalue.Value
				End If
			End Get
			Set(ByVal value as DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property		
		
		<XmlIgnore()>
		Public Property ModifiedOnHasValue() As Boolean
	        Get
	            Dim colvalue as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If colvalue.HasValue Then
					Return true
				Else
					Return false
				End If
	        End Get
	        Set(value As Boolean)
	            Dim colvalue as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
	            If not value Then
	                SetColumnValue(Columns.ModifiedOn, nothing)
				ElseIf value And Not colvalue.HasValue Then
					' Mirrors CreatedOnHasValue: True on a null column stores the placeholder
					' date.
					SetColumnValue(Columns.ModifiedOn, new DateTime(1900,1,1))
	            End If
	        End Set
	    End Property
		
		<XmlAttribute("ModifiedBy")>
		Public Property ModifiedBy() As String
			Get
				' Read as a plain String, so a null comes back as Nothing.
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value as String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		#End Region
		
		#Region "ObjectDataSource support"
		
		''' <summary>
		''' Every nullable column receives a concrete value through the typed setters, so passing 0
		''' stores 0 rather than null. Use the HasValue properties on an instance when a null is
		''' needed.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_VencimentoParentalidade As Integer, ByVal varTipo As Integer, ByVal varDias As Integer, ByVal varValorBruto As Double, ByVal varValorVencimento As Double, ByVal varTaxaSubsidio As Double, ByVal varValorIliquido As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			Dim item As VencimentosParentalidadeDia = New VencimentosParentalidadeDia()
			item.Fk_VencimentoParentalidade = varFk_VencimentoParentalidade
			item.Tipo = varTipo
			item.Dias = varDias
			item.ValorBruto = varValorBruto
			item.ValorVencimento = varValorVencimento
			item.TaxaSubsidio = varTaxaSubsidio
			item.ValorIliquido = varValorIliquido
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			' Inside a web request the request user's name is passed to Save. Otherwise the thread
			' principal's name is used.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Every column is overwritten from the arguments, CreatedOn and CreatedBy included.
		''' Callers must pass the existing values for any column they want to keep.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_VencimentoParentalidadeDias As Integer, ByVal varFk_VencimentoParentalidade As Integer, ByVal varTipo As Integer, ByVal varDias As Integer, ByVal varValorBruto As Double, ByVal varValorVencimento As Double, ByVal varTaxaSubsidio As Double, ByVal varValorIliquido As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			Dim item As VencimentosParentalidadeDia = New VencimentosParentalidadeDia()
			item.Pk_VencimentoParentalidadeDias = varPk_VencimentoParentalidadeDias
			item.Fk_VencimentoParentalidade = varFk_VencimentoParentalidade
			item.Tipo = varTipo
			item.Dias = varDias
			item.ValorBruto = varValorBruto
			item.ValorVencimento = varValorVencimento
			item.TaxaSubsidio = varTaxaSubsidio
			item.ValorIliquido = varValorIliquido
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			' Without IsNew = False, the record created by the parameterless constructor would
			' still be marked new, and Save would insert a fresh row instead of updating the row
			' whose key was set above.
			item.IsNew = False
			' The same identity choice as in Insert.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
		''' <summary>
		''' Index 0 matches the first column added in GetTableSchema. Each accessor below depends on
		''' that order.
		''' </summary>
		Public Shared ReadOnly Property Pk_VencimentoParentalidadeDiasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_VencimentoParentalidadeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property DiasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorBrutoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorVencimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property TaxaSubsidioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorIliquidoColumn() As TableSchema.TableColumn
			Get
				' Index 7 is ValorIliquido, the eighth column added.
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				' Index 11 is the last column added, ModifiedBy.
				Return Schema.Columns(11)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' These strings are the keys GetColumnValue and SetColumnValue use, so each must match the
		''' ColumnName set in GetTableSchema. Note the PK_ and FK_ spelling used there.
		''' </summary>
		Public Structure Columns
			
			 ''' <summary>
			 ''' An instance field. The shared column names do not depend on it.
			 ''' </summary>
			 Public x As Integer
			 Public Shared Pk_VencimentoParentalidadeDias As String = "PK_VencimentoParentalidadeDias"
			 Public Shared Fk_VencimentoParentalidade As String = "FK_VencimentoParentalidade"
			 Public Shared Tipo As String = "Tipo"
			 Public Shared Dias As String = "Dias"
			 Public Shared ValorBruto As String = "ValorBruto"
			 Public Shared ValorVencimento As String = "ValorVencimento"
			 Public Shared TaxaSubsidio As String = "TaxaSubsidio"
			 Public Shared ValorIliquido As String = "ValorIliquido"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
		End Structure
		#End Region
		
	End Class
End Namespace
