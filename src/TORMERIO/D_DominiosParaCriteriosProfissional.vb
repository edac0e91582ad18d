' Maps the dbo table D_DominiosParaCriteriosProfissional to a record class and a list class, using
' SubSonic's ActiveRecord and ActiveList bases. Every constructor first calls SetSQLProps. That
' builds the column schema once and registers it with the SubSonicProviderIdentificacao provider,
' so BaseSchema exists before defaults are applied or a row is loaded. Typed properties read and
' write column values by the names in the Columns structure. The Typed Columns accessors instead
' fetch schema columns by the position in which GetTableSchema adds them. The shared Insert and
' Update methods fill a whole record and save it under the current web or thread user name, and
' the collection's Filter prunes already loaded items in memory.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlGeneration.Schema
Imports SubSonic

Namespace LorroTix.TORMERIO
	'''<summary>
	''' Strongly-typed collection for the DominiosParaCriteriosProfissional class.
	'''</summary>
	<Serializable()> _
	Partial Public Class DominiosParaCriteriosProfissionalCollection
		Inherits ActiveList(Of DominiosParaCriteriosProfissional, DominiosParaCriteriosProfissionalCollection)
		''' <summary>
		''' Removes items from this already filled list in memory and returns the same list
		''' instance, not a copy. An item is removed when its property value differs from the
		''' parameter of any Equals condition in wheres. For example, items with Ordem 1, 3 and 3,
		''' filtered by the single condition Ordem Equals 3, leave the two items whose Ordem is 3.
		''' </summary>
		Public Function Filter() As DominiosParaCriteriosProfissionalCollection
            ' Walks from the last index down to 0, so removing the current item only shifts items
            ' already visited. An empty list starts at -1 and the loop body never runs.
            Dim i As Integer = Me.Count - 1
            Do While i >= 0
                Dim o As DominiosParaCriteriosProfissional = Me(i)
                ' Each condition is tested in turn, and an item is kept only if it passes every
                ' Equals condition.
                For Each wh As SubSonic.Where In Me.wheres
                    Dim shouldDelete As Boolean = False

                    ' The property is looked up by the condition's column name, so the condition
                    ' must use the spelling, apart from case, of a public property of the record.
                    Dim pi As Reflection.PropertyInfo = o.GetType().GetProperty(wh.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    ' Only readable properties are compared; a match that cannot be read leaves
                    ' shouldDelete False, so the item stays.
                    If pi.CanRead Then
                        ' The value comes from the property getter, not the raw column, so a null
                        ' Ordem reads as 0 and a null CreatedOn as 1 January 1900. A condition
                        ' Ordem Equals 0 therefore also keeps rows whose Ordem is null.
                        Dim colvalue As Object = pi.GetValue(o, Nothing)
                        ' Only Comparison.Equals is evaluated. A condition with any other
                        ' comparison, such as GreaterThan, falls through the Select and never
                        ' removes the item.
                        Select Case wh.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals on boxed values also compares types, so an Integer
                                ' property value 3 and a Long parameter 3 count as different and
                                ' the item is removed. Two Nothing values count as equal.
                                If Not Object.Equals(colvalue, wh.ParameterValue) Then
                                    shouldDelete = True
                                End If
                        End Select
                    End If
                    If shouldDelete Then
                        Me.Remove(o)
                        ' Once one condition fails the item is gone, so the remaining conditions
                        ' are skipped; i still moves down by one afterwards.
                        Exit For
                    End If
                Next
                i -= 1
            Loop
            ' The list passed in has already been changed in place; returning Me only allows
            ' chaining.
            Return Me
		End Function

	End Class

	'''<summary>
	''' This is an ActiveRecord class which wraps the D_DominiosParaCriteriosProfissional table.
	'''</summary>
	<Serializable()> _
	Public Class DominiosParaCriteriosProfissional
		Inherits ActiveRecord(Of DominiosParaCriteriosProfissional)

#Region ".ctors and Default Settings"

		''' <summary>
		''' Builds the schema first, then applies defaults through SetDefaults and marks the record
		''' as new.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			' MarkNew flags the record as unsaved; Update clears this flag again before saving so
			' that Save updates instead.
			MarkNew()
		End Sub

		''' <summary>
		''' Skips SetDefaults. ForceDefaults runs only when useDatabaseDefaults is True, so False
		''' leaves the record without either default step.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub


		''' <summary>
		''' Shared by the three constructors that apply defaults; the Boolean constructor bypasses
		''' it.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Applies defaults before loading the row whose PK_DominiosParaCriteriosProfissional
		''' equals keyID. Unlike the parameterless constructor, it does not call MarkNew.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads by an arbitrary column rather than the key. Passing a Columns field such as
		''' Columns.Abreviatura keeps the name in step with the schema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' It is Shared so that the Schema property can call it without an instance. It only
		''' delegates to GetTableSchema, which does nothing once the schema is initialized.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

#End Region

#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema lazily on first access, so CreateQuery and the Column properties work
		''' before any record has been constructed.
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
			' The IsSchemaInitialized guard stops the table from being built and registered with
			' the provider a second time as more records are created.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("D_DominiosParaCriteriosProfissional", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns

				Dim colvarPkDominiosParaCriteriosProfissional As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Identity primary key: AutoIncrement and not nullable, so Insert never sets it
				' and Update must supply it. It is added first, which makes it Columns(0) for
				' Pk_DominiosParaCriteriosProfissionalColumn.
				colvarPkDominiosParaCriteriosProfissional.ColumnName = "PK_DominiosParaCriteriosProfissional"
				colvarPkDominiosParaCriteriosProfissional.DataType = DbType.Int32
				colvarPkDominiosParaCriteriosProfissional.MaxLength = 0
				colvarPkDominiosParaCriteriosProfissional.AutoIncrement = True
				colvarPkDominiosParaCriteriosProfissional.IsNullable = False
				colvarPkDominiosParaCriteriosProfissional.IsPrimaryKey = True
				colvarPkDominiosParaCriteriosProfissional.IsForeignKey = False
				colvarPkDominiosParaCriteriosProfissional.IsReadOnly = False
				schema.Columns.Add(colvarPkDominiosParaCriteriosProfissional)

				' Added second, so OrdemColumn reads Schema.Columns(1). Each later Add likewise
				' fixes an index used in the Typed Columns region, so inserting or reordering a
				' column here shifts every later accessor.
				Dim colvarOrdem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarOrdem.ColumnName = "Ordem"
				colvarOrdem.DataType = DbType.Int32
				colvarOrdem.MaxLength = 0
				colvarOrdem.AutoIncrement = False
				colvarOrdem.IsNullable = True
				colvarOrdem.IsPrimaryKey = False
				colvarOrdem.IsForeignKey = False
				colvarOrdem.IsReadOnly = False
				schema.Columns.Add(colvarOrdem)

				' AnsiString with MaxLength 500 declares non-Unicode text of up to 500 characters;
				' Descricao below allows up to 8000.
				Dim colvarAbreviatura As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAbreviatura.ColumnName = "Abreviatura"
				colvarAbreviatura.DataType = DbType.AnsiString
				colvarAbreviatura.MaxLength = 500
				colvarAbreviatura.AutoIncrement = False
				colvarAbreviatura.IsNullable = True
				colvarAbreviatura.IsPrimaryKey = False
				colvarAbreviatura.IsForeignKey = False
				colvarAbreviatura.IsReadOnly = False
				schema.Columns.Add(colvarAbreviatura)

				Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDescricao.ColumnName = "Descricao"
				colvarDescricao.DataType = DbType.AnsiString
				colvarDescricao.MaxLength = 8000
				colvarDescricao.AutoIncrement = False
				colvarDescricao.IsNullable = True
				colvarDescricao.IsPrimaryKey = False
				colvarDescricao.IsForeignKey = False
				colvarDescricao.IsReadOnly = False
				schema.Columns.Add(colvarDescricao)

				Dim colvarNumeroOfertaCurso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarNumeroOfertaCurso.ColumnName = "NumeroOfertaCurso"
				colvarNumeroOfertaCurso.DataType = DbType.Int32
				colvarNumeroOfertaCurso.MaxLength = 0
				colvarNumeroOfertaCurso.AutoIncrement = False
				colvarNumeroOfertaCurso.IsNullable = True
				colvarNumeroOfertaCurso.IsPrimaryKey = False
				colvarNumeroOfertaCurso.IsForeignKey = False
				colvarNumeroOfertaCurso.IsReadOnly = False
				schema.Columns.Add(colvarNumeroOfertaCurso)

				' All the audit columns, CreatedOn through DeletedBy, are nullable. The DateTime
				' ones have MaxLength 0 and the user-name ones are limited to 250 characters.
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
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 250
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
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schema.Columns.Add(colvarModifiedBy)

				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				schema.Columns.Add(colvarDeletedOn)

				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				schema.Columns.Add(colvarDeletedBy)

				' Added last, so it is index 11 for TransversalColumn; the brackets in
				' DbType.[Boolean] allow the keyword-named member.
				Dim colvarTransversal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTransversal.ColumnName = "Transversal"
				colvarTransversal.DataType = DbType.[Boolean]
				colvarTransversal.MaxLength = 0
				colvarTransversal.AutoIncrement = False
				colvarTransversal.IsNullable = True
				colvarTransversal.IsPrimaryKey = False
				colvarTransversal.IsForeignKey = False
				colvarTransversal.IsReadOnly = False
				schema.Columns.Add(colvarTransversal)

				' BaseSchema is assigned before the provider registration below, so from here on
				' Schema returns this table without rebuilding it.
				BaseSchema = schema
				'add this schema to the provider's collection
				DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_DominiosParaCriteriosProfissional", schema)
			End If
		End Sub

		''' <summary>
		''' Going through Schema rather than BaseSchema ensures the table is built before the Query
		''' is created.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

#End Region

#Region "Props"
		''' <summary>
		''' The key column is not nullable, so it is read directly as Integer, with no placeholder
		''' and no HasValue companion.
		''' </summary>
		<XmlAttribute("Pk_DominiosParaCriteriosProfissional")> _
		Public Property Pk_DominiosParaCriteriosProfissional() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_DominiosParaCriteriosProfissional)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_DominiosParaCriteriosProfissional, value)
			End Set
		End Property

		<XmlAttribute("Ordem")> _
		Public Property Ordem() As Integer
			Get
				' Reads through Nullable(Of Integer) so that a database null maps to 0.
				' OrdemHasValue is the only way to tell a stored 0 from a null.
				Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem)
				If Not colValue.HasValue Then
					Return 0
				Else
					Return colValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Ordem, value)
			End Set
		End Property
		''' <summary>
		''' XmlIgnore keeps this flag out of XML, so serialization writes only the Ordem attribute,
		''' which shows 0 for a null. Deserializing that attribute then stores a real 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property OrdemHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				' Setting False clears the column to null. Setting True only fills a null with 0
				' and leaves an existing value alone: with Ordem null, OrdemHasValue = True gives
				' Ordem 0, while with Ordem 7 it keeps 7.
				Dim checkVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem)
				If value = False Then
					SetColumnValue(Columns.Ordem, Nothing)
				ElseIf (value = True) And (checkVal Is Nothing) Then
					SetColumnValue(Columns.Ordem, CType(0, Integer))
				End If
			End Set
		End Property

		<XmlAttribute("Abreviatura")> _
		Public Property Abreviatura() As String
			Get
				' String columns are passed through as they are, with no placeholder substitution
				' and no HasValue companion.
				Return GetColumnValue(Of String)(Columns.Abreviatura)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Abreviatura, value)
			End Set
		End Property

		<XmlAttribute("Descricao")> _
		Public Property Descricao() As String
			Get
				Return GetColumnValue(Of String)(Columns.Descricao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Descricao, value)
			End Set
		End Property

		<XmlAttribute("NumeroOfertaCurso")> _
		Public Property NumeroOfertaCurso() As Integer
			Get
				' Uses the same null-to-0 mapping as Ordem, with NumeroOfertaCursoHasValue as the
				' null test.
				Dim colValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroOfertaCurso)
				If Not colValue.HasValue Then
					Return 0
				Else
					Return colValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.NumeroOfertaCurso, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property NumeroOfertaCursoHasValue() As Boolean
			Get
				' Is Nothing on a Nullable tests for the absence of a value, the same check the
				' getter makes with HasValue.
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroOfertaCurso) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim checkVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroOfertaCurso)
				If value = False Then
					SetColumnValue(Columns.NumeroOfertaCurso, Nothing)
				ElseIf (value = True) And (checkVal Is Nothing) Then
					SetColumnValue(Columns.NumeroOfertaCurso, CType(0, Integer))
				End If
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' A null date reads as 1 January 1900, which is ambiguous. CreatedOnHasValue is
				' the only way to tell a null from a stored 1900-01-01.
				Dim colValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				If Not colValue.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return colValue.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim checkVal As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				If value = False Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf (value = True) And (checkVal Is Nothing) Then
					' Setting True on a null date stores 1 January 1900, the same value the getter
					' substitutes for null. Reads look unchanged, but the column is no longer
					' null.
					SetColumnValue(Columns.CreatedOn, CType(New DateTime(1900, 1, 1), DateTime))
				End If
			End Set
		End Property

		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				' Uses the same 1900-01-01 placeholder for null as CreatedOn.
				Dim colValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not colValue.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return colValue.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim checkVal As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				If value = False Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf (value = True) And (checkVal Is Nothing) Then
					SetColumnValue(Columns.ModifiedOn, CType(New DateTime(1900, 1, 1), DateTime))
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
				Dim colValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
				If Not colValue.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return colValue.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim checkVal As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
				If value = False Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf (value = True) And (checkVal Is Nothing) Then
					' Fills a null DeletedOn with 1900-01-01 as CreatedOnHasValue does, so the
					' column becomes non-null yet reads as the placeholder.
					SetColumnValue(Columns.DeletedOn, CType(New DateTime(1900, 1, 1), DateTime))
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

		<XmlAttribute("Transversal")> _
		Public Property Transversal() As Boolean
			Get
				' A null Transversal reads as False and cannot be told apart from a stored False
				' without TransversalHasValue.
				Dim colValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Transversal)
				If Not colValue.HasValue Then
					Return False
				Else
					Return colValue.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Transversal, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property TransversalHasValue() As Boolean
			Get
				If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Transversal) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim checkVal As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Transversal)
				If value = False Then
					SetColumnValue(Columns.Transversal, Nothing)
				ElseIf (value = True) And (checkVal Is Nothing) Then
					' Filling a null with False makes TransversalHasValue True while Transversal
					' still reads False.
					SetColumnValue(Columns.Transversal, CType(False, Boolean))
				End If
			End Set
		End Property

#End Region


#Region "Constructor Insert and Update"





		''' <summary>
		''' Every value column is assigned, so a record made here never has nulls in Ordem,
		''' NumeroOfertaCurso, the dates or Transversal. Passing New DateTime(1900, 1, 1) stores
		''' that date, not null. The key is left for the identity column to fill.
		''' </summary>
		Public Shared Sub Insert(ByVal varOrdem As Integer, ByVal varAbreviatura As String, ByVal varDescricao As String, ByVal varNumeroOfertaCurso As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varTransversal As Boolean)
			Dim item As DominiosParaCriteriosProfissional = New DominiosParaCriteriosProfissional()
			item.Ordem = varOrdem
			item.Abreviatura = varAbreviatura
			item.Descricao = varDescricao
			item.NumeroOfertaCurso = varNumeroOfertaCurso
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			item.Transversal = varTransversal
            ' The save is tagged with the request's user name when an HttpContext exists,
            ' otherwise with the current thread principal's name.
            If (Web.HttpContext.Current IsNot Nothing) Then
                item.Save(Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub

		''' <summary>
		''' Overwrites every column of the row with the given key, including the Created and Deleted
		''' audit values. Callers must therefore pass the current values of any column they mean to
		''' keep.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_DominiosParaCriteriosProfissional As Integer, ByVal varOrdem As Integer, ByVal varAbreviatura As String, ByVal varDescricao As String, ByVal varNumeroOfertaCurso As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varTransversal As Boolean)
			Dim item As DominiosParaCriteriosProfissional = New DominiosParaCriteriosProfissional()
			item.Pk_DominiosParaCriteriosProfissional = varPk_DominiosParaCriteriosProfissional
			item.Ordem = varOrdem
			item.Abreviatura = varAbreviatura
			item.Descricao = varDescricao
			item.NumeroOfertaCurso = varNumeroOfertaCurso
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			item.Transversal = varTransversal
			' The parameterless constructor marked the record new. Clearing IsNew makes Save
			' update the row identified by the key set above instead of inserting another.
			item.IsNew = False
            If (Web.HttpContext.Current IsNot Nothing) Then
                item.Save(Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub

#End Region


#Region "Typed Columns"

		''' <summary>
		''' Lookups by position: these indexes must match the order of Columns.Add in
		''' GetTableSchema, from 0 for the key to 11 for Transversal.
		''' </summary>
		Public Shared ReadOnly Property Pk_DominiosParaCriteriosProfissionalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property AbreviaturaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property NumeroOfertaCursoColumn() As TableSchema.TableColumn
			Get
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
				Return Schema.Columns(7)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property

		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property

		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property

		Public Shared ReadOnly Property TransversalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property

#End Region
#Region "Columns Struct"
		''' <summary>
		''' Holds the column names as shared strings so that property accessors and LoadByParam
		''' callers use one spelling. Each value must equal the ColumnName given in GetTableSchema.
		''' </summary>
		Public Structure Columns

			Dim x As Integer
			 ''' <summary>
			 ''' The field is Pk_ but its value is PK_, matching the schema column. The property of
			 ''' the same name differs only in case, which Filter's IgnoreCase lookup tolerates.
			 ''' </summary>
			 Public Shared Pk_DominiosParaCriteriosProfissional As String = "PK_DominiosParaCriteriosProfissional"
			 Public Shared Ordem As String = "Ordem"
			 Public Shared Abreviatura As String = "Abreviatura"
			 Public Shared Descricao As String = "Descricao"
			 Public Shared NumeroOfertaCurso As String = "NumeroOfertaCurso"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			 Public Shared DeletedOn As String = "DeletedOn"
			 Public Shared DeletedBy As String = "DeletedBy"
			 Public Shared Transversal As String = "Transversal"
		End Structure

#End Region
	End Class
End Namespace
