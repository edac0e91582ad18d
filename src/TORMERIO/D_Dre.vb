' Maps the dbo table D_DRE, which has an identity key PK_DRE and a Descricao text column of up to
' 255 characters, to the Dre record and the DreCollection list. Constructors build and register
' the schema once through SetSQLProps before applying defaults or loading. Pk_DreColumn and
' DescricaoColumn fetch columns by their positions 0 and 1 in that schema. Insert and Update save
' under the request's user name, or the thread principal's when there is no request, and Filter
' drops loaded items that fail Equals conditions.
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
	''' Strongly-typed collection for the Dre class.
	'''</summary>
	<Serializable()> _
	Public Class DreCollection
		Inherits ActiveList(Of Dre, DreCollection)
		''' <summary>
		''' Prunes the loaded items in memory. It walks backward, reads the property whose name
		''' matches each condition's column name ignoring case, and removes an item at its first
		''' failed Equals test. Other comparisons never remove an item, and the method returns this
		''' list itself.
		''' </summary>
		Public Function Filter() As DreCollection
            Dim i As Integer = Me.Count - 1
            Do While i >= 0
                Dim o As Dre = Me(i)
                For Each wh As SubSonic.Where In Me.wheres
                    Dim shouldDelete As Boolean = False

                    Dim pi As Reflection.PropertyInfo = o.GetType().GetProperty(wh.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim colvalue As Object = pi.GetValue(o, Nothing)
                        Select Case wh.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(colvalue, wh.ParameterValue) Then
                                    shouldDelete = True
                                End If
                        End Select
                    End If
                    If shouldDelete Then
                        Me.Remove(o)
                        Exit For
                    End If
                Next
                i -= 1
            Loop
            Return Me
		End Function

	End Class

	'''<summary>
	''' This is an ActiveRecord class which wraps the D_DRE table.
	'''</summary>
	<Serializable()> _
	Public Class Dre
		Inherits ActiveRecord(Of Dre)

#Region ".ctors and Default Settings"

		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Unlike New(), this constructor skips SetDefaults; ForceDefaults runs only when
		''' useDatabaseDefaults is True.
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
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property

		Private Shared Sub GetTableSchema()
			' The guard ensures the two-column table is built and registered with the provider
			' only once.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("D_DRE", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns

				Dim colvarPkDre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' The identity key is added first, so it is Columns(0); Insert leaves it unset for
				' the database to fill.
				colvarPkDre.ColumnName = "PK_DRE"
				colvarPkDre.DataType = DbType.Int32
				colvarPkDre.MaxLength = 0
				colvarPkDre.AutoIncrement = True
				colvarPkDre.IsNullable = False
				colvarPkDre.IsPrimaryKey = True
				colvarPkDre.IsForeignKey = False
				colvarPkDre.IsReadOnly = False
				schema.Columns.Add(colvarPkDre)

				Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDescricao.ColumnName = "Descricao"
				colvarDescricao.DataType = DbType.AnsiString
				colvarDescricao.MaxLength = 255
				colvarDescricao.AutoIncrement = False
				colvarDescricao.IsNullable = True
				colvarDescricao.IsPrimaryKey = False
				colvarDescricao.IsForeignKey = False
				colvarDescricao.IsReadOnly = False
				schema.Columns.Add(colvarDescricao)

				BaseSchema = schema
				'add this schema to the provider's collection
				DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_DRE", schema)
			End If
		End Sub

		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

#End Region

#Region "Props"
		<XmlAttribute("Pk_Dre")> _
		Public Property Pk_Dre() As Integer
			Get
				' The key is not nullable in the schema, so it is read directly as Integer with no
				' placeholder.
				Return GetColumnValue(Of Integer)(Columns.Pk_Dre)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_Dre, value)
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

#End Region


#Region "Constructor Insert and Update"





		Public Shared Sub Insert(ByVal varDescricao As String)
			Dim item As Dre = New Dre()
			item.Descricao = varDescricao
            If (Web.HttpContext.Current IsNot Nothing) Then
                item.Save(Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub

		''' <summary>
		''' Overwrites Descricao of the row whose key is varPk_Dre. IsNew is cleared because New()
		''' marked the record new, and Save would otherwise treat it as an insert.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_Dre As Integer, ByVal varDescricao As String)
			Dim item As Dre = New Dre()
			item.Pk_Dre = varPk_Dre
			item.Descricao = varDescricao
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
		''' Indexes 0 and 1 follow the Add order in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property Pk_DreColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

#End Region
#Region "Columns Struct"
		Public Structure Columns

			Dim x As Integer
			 ''' <summary>
			 ''' The value PK_DRE matches the schema's ColumnName, while the field itself is named
			 ''' Pk_Dre.
			 ''' </summary>
			 Public Shared Pk_Dre As String = "PK_DRE"
			 Public Shared Descricao As String = "Descricao"
		End Structure

#End Region
	End Class
End Namespace
