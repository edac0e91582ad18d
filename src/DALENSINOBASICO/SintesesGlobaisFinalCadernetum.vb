' Maps each instance to one row of the CA_SintesesGlobaisFinalCaderneta table through the SubSonic
' ActiveRecord base class. The table schema is built once, stored in the shared BaseSchema, and
' registered with the "SubSonicProviderEnsinoBasico" provider; every constructor and the Schema
' property trigger that build before any column is touched. The typed properties read and write
' column values by the name strings held in the Columns structure. The shared Insert and Update
' helpers fill a fresh instance and save it under the current user's name. The typed column
' accessors pick columns by position, so they depend on the order in which GetTableSchema adds the
' columns.
Imports System.Xml.Serialization

Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' This is an ActiveRecord class which wraps the CA_SintesesGlobaisFinalCaderneta table.
	''' </summary>
	<Serializable()> _
	Public Class SintesesGlobaisFinalCadernetum
		Inherits ActiveRecord(Of SintesesGlobaisFinalCadernetum)
#Region ".ctors and Default Settings"

		''' <summary>
		''' Order matters: the schema must exist before SetDefaults can fill column values, and
		''' MarkNew last flags the object so that Save issues an INSERT.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is False this constructor applies no defaults at all, because
        ''' unlike the parameterless one it never calls InitSetDefaults; when True, ForceDefaults is
        ''' used instead.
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
        ''' Starts from the defaults and then overwrites them with the row whose primary key equals
        ''' keyID; MarkNew is not called, so a later Save targets the loaded row.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)

            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

		''' <summary>
		''' columnName should be one of the Columns structure strings, which hold the database
		''' column names such as "FK_Aluno".
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub

		''' <summary>
		''' Called first by every constructor and lazily by Schema, so column metadata exists before
		''' any GetColumnValue or SetColumnValue call.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

#End Region

#Region "Schema and Query Accessor"
		''' <summary>
		''' Rebuilds the schema only while BaseSchema is still Nothing; later reads return the same
		''' shared table object.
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
			' The IsSchemaInitialized guard makes the build happen once for the type, so repeated
			' constructor calls do not add the columns again.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As New TableSchema.Table("CA_SintesesGlobaisFinalCaderneta", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schemaTable.Columns = New TableSchema.TableColumnCollection
				schemaTable.SchemaName = "dbo"
				'columns

				Dim colvarPkStinteseGlobaisFinal As New TableSchema.TableColumn(schemaTable)
				colvarPkStinteseGlobaisFinal.ColumnName = "PK_StinteseGlobaisFinal"
				colvarPkStinteseGlobaisFinal.DataType = DbType.Int32
				colvarPkStinteseGlobaisFinal.MaxLength = 0
				' Auto-increment key: Insert never assigns it, and the database supplies the
				' value.
				colvarPkStinteseGlobaisFinal.AutoIncrement = True
				colvarPkStinteseGlobaisFinal.IsNullable = False
				colvarPkStinteseGlobaisFinal.IsPrimaryKey = True
				colvarPkStinteseGlobaisFinal.IsForeignKey = False
				colvarPkStinteseGlobaisFinal.IsReadOnly = False
				' Columns are added in a fixed order, and each typed column property further down
				' reads them by index, so the primary key is index 0 and ModifiedBy is index 11;
				' reordering these blocks would make those accessors return the wrong column.
				schemaTable.Columns.Add(colvarPkStinteseGlobaisFinal)

				Dim colvarFkAluno As New TableSchema.TableColumn(schemaTable)
				colvarFkAluno.ColumnName = "FK_Aluno"
				colvarFkAluno.DataType = DbType.Int32
				colvarFkAluno.MaxLength = 0
				colvarFkAluno.AutoIncrement = False
				' Declared not nullable, so an unset Integer property (0) is still written as a
				' value rather than NULL.
				colvarFkAluno.IsNullable = False
				colvarFkAluno.IsPrimaryKey = False
				colvarFkAluno.IsForeignKey = False
				colvarFkAluno.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkAluno)

				Dim colvarFkMatricula As New TableSchema.TableColumn(schemaTable)
				colvarFkMatricula.ColumnName = "FK_Matricula"
				colvarFkMatricula.DataType = DbType.Int32
				colvarFkMatricula.MaxLength = 0
				colvarFkMatricula.AutoIncrement = False
				colvarFkMatricula.IsNullable = False
				colvarFkMatricula.IsPrimaryKey = False
				colvarFkMatricula.IsForeignKey = False
				colvarFkMatricula.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkMatricula)

				Dim colvarFkConfiguracoesSintesesCaderneta As New TableSchema.TableColumn(schemaTable)
				colvarFkConfiguracoesSintesesCaderneta.ColumnName = "FK_ConfiguracoesSintesesCaderneta"
				colvarFkConfiguracoesSintesesCaderneta.DataType = DbType.Int32
				colvarFkConfiguracoesSintesesCaderneta.MaxLength = 0
				colvarFkConfiguracoesSintesesCaderneta.AutoIncrement = False
				colvarFkConfiguracoesSintesesCaderneta.IsNullable = False
				colvarFkConfiguracoesSintesesCaderneta.IsPrimaryKey = False
				colvarFkConfiguracoesSintesesCaderneta.IsForeignKey = False
				colvarFkConfiguracoesSintesesCaderneta.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkConfiguracoesSintesesCaderneta)

				Dim colvarSinteseGlobalFinalPeriodo1 As New TableSchema.TableColumn(schemaTable)
				colvarSinteseGlobalFinalPeriodo1.ColumnName = "SinteseGlobalFinalPeriodo1"
				colvarSinteseGlobalFinalPeriodo1.DataType = DbType.AnsiString
				' Each of the three period text columns holds up to 4000 non-Unicode characters.
				colvarSinteseGlobalFinalPeriodo1.MaxLength = 4000
				colvarSinteseGlobalFinalPeriodo1.AutoIncrement = False
				colvarSinteseGlobalFinalPeriodo1.IsNullable = True
				colvarSinteseGlobalFinalPeriodo1.IsPrimaryKey = False
				colvarSinteseGlobalFinalPeriodo1.IsForeignKey = False
				colvarSinteseGlobalFinalPeriodo1.IsReadOnly = False
				schemaTable.Columns.Add(colvarSinteseGlobalFinalPeriodo1)

				Dim colvarSinteseGlobalFinalPeriodo2 As New TableSchema.TableColumn(schemaTable)
				colvarSinteseGlobalFinalPeriodo2.ColumnName = "SinteseGlobalFinalPeriodo2"
				colvarSinteseGlobalFinalPeriodo2.DataType = DbType.AnsiString
				colvarSinteseGlobalFinalPeriodo2.MaxLength = 4000
				colvarSinteseGlobalFinalPeriodo2.AutoIncrement = False
				colvarSinteseGlobalFinalPeriodo2.IsNullable = True
				colvarSinteseGlobalFinalPeriodo2.IsPrimaryKey = False
				colvarSinteseGlobalFinalPeriodo2.IsForeignKey = False
				colvarSinteseGlobalFinalPeriodo2.IsReadOnly = False
				schemaTable.Columns.Add(colvarSinteseGlobalFinalPeriodo2)

				Dim colvarSinteseGlobalFinalPeriodo3 As New TableSchema.TableColumn(schemaTable)
				colvarSinteseGlobalFinalPeriodo3.ColumnName = "SinteseGlobalFinalPeriodo3"
				colvarSinteseGlobalFinalPeriodo3.DataType = DbType.AnsiString
				colvarSinteseGlobalFinalPeriodo3.MaxLength = 4000
				colvarSinteseGlobalFinalPeriodo3.AutoIncrement = False
				colvarSinteseGlobalFinalPeriodo3.IsNullable = True
				colvarSinteseGlobalFinalPeriodo3.IsPrimaryKey = False
				colvarSinteseGlobalFinalPeriodo3.IsForeignKey = False
				colvarSinteseGlobalFinalPeriodo3.IsReadOnly = False
				schemaTable.Columns.Add(colvarSinteseGlobalFinalPeriodo3)

				' Academic-year column, a required Int32.
				Dim colvarAnoLectivo As New TableSchema.TableColumn(schemaTable)
				colvarAnoLectivo.ColumnName = "AnoLectivo"
				colvarAnoLectivo.DataType = DbType.Int32
				colvarAnoLectivo.MaxLength = 0
				colvarAnoLectivo.AutoIncrement = False
				colvarAnoLectivo.IsNullable = False
				colvarAnoLectivo.IsPrimaryKey = False
				colvarAnoLectivo.IsForeignKey = False
				colvarAnoLectivo.IsReadOnly = False
				schemaTable.Columns.Add(colvarAnoLectivo)

				' CreatedOn and ModifiedOn are nullable in the table; the DateTime properties
				' below hide a NULL behind a 1900-01-01 placeholder.
				Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedOn)

				Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedBy)

				Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedOn)

				Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedBy)

				' Assigned before registration so that Schema, which only reads BaseSchema, sees
				' the finished table.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_SintesesGlobaisFinalCaderneta", schemaTable)
			End If
		End Sub

		''' <summary>
		''' Builds a query bound to this table's schema, building the schema first if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region

#Region "Props"
		''' <summary>
		''' Normally produced by the database on insert; Update sets it explicitly to pick which row
		''' is overwritten.
		''' </summary>
		<XmlAttribute("Pk_StinteseGlobaisFinal")> _
		Public Property Pk_StinteseGlobaisFinal() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_StinteseGlobaisFinal)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_StinteseGlobaisFinal, value)
			End Set
		End Property

		<XmlAttribute("Fk_Aluno")> _
		Public Property Fk_Aluno() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Fk_Aluno)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Aluno, value)
			End Set
		End Property

		<XmlAttribute("Fk_Matricula")> _
		Public Property Fk_Matricula() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Fk_Matricula)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Matricula, value)
			End Set
		End Property

		<XmlAttribute("Fk_ConfiguracoesSintesesCaderneta")> _
		Public Property Fk_ConfiguracoesSintesesCaderneta() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Fk_ConfiguracoesSintesesCaderneta)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_ConfiguracoesSintesesCaderneta, value)
			End Set
		End Property

		<XmlAttribute("SinteseGlobalFinalPeriodo1")> _
		Public Property SinteseGlobalFinalPeriodo1() As String
			Get
				Return GetColumnValue(Of String)(Columns.SinteseGlobalFinalPeriodo1)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.SinteseGlobalFinalPeriodo1, value)
			End Set
		End Property

		<XmlAttribute("SinteseGlobalFinalPeriodo2")> _
		Public Property SinteseGlobalFinalPeriodo2() As String
			Get
				Return GetColumnValue(Of String)(Columns.SinteseGlobalFinalPeriodo2)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.SinteseGlobalFinalPeriodo2, value)
			End Set
		End Property

		<XmlAttribute("SinteseGlobalFinalPeriodo3")> _
		Public Property SinteseGlobalFinalPeriodo3() As String
			Get
				Return GetColumnValue(Of String)(Columns.SinteseGlobalFinalPeriodo3)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.SinteseGlobalFinalPeriodo3, value)
			End Set
		End Property

		<XmlAttribute("AnoLectivo")> _
		Public Property AnoLectivo() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.AnoLectivo)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.AnoLectivo, value)
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' A NULL column is reported as 1900-01-01, so the getter alone cannot tell NULL
				' from a real date of that day; use CreatedOnHasValue for that.
				Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn), New DateTime(1900, 1, 1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property

		''' <summary>
		''' Not serialized to XML; it exposes and controls the NULL state that the CreatedOn getter
		''' hides.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Setting False stores NULL; setting True when the column is NULL stores the
				' 1900-01-01 placeholder; setting True when a date is already present changes
				' nothing. For example, with a stored date, True keeps that date, while False and
				' then True leaves 1900-01-01.
				Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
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
				' Same NULL-to-1900-01-01 mapping as CreatedOn; check ModifiedOnHasValue to tell
				' them apart.
				Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn), New DateTime(1900, 1, 1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property

		''' <summary>
		''' Mirror of CreatedOnHasValue for the ModifiedOn column, with the same three cases when
		''' set.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim current As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not current.HasValue Then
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

#End Region

		''' <summary>
		''' Creates a new record with defaults applied, copies every argument except the key, and
		''' saves it as an INSERT. Because the date parameters are non-nullable, CreatedOn and
		''' ModifiedOn always receive a value rather than NULL.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Aluno As Integer,varFk_Matricula As Integer,varFk_ConfiguracoesSintesesCaderneta As Integer,varSinteseGlobalFinalPeriodo1 As String,varSinteseGlobalFinalPeriodo2 As String,varSinteseGlobalFinalPeriodo3 As String,varAnoLectivo As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			Dim item As New SintesesGlobaisFinalCadernetum()

			item.Fk_Aluno = varFk_Aluno

			item.Fk_Matricula = varFk_Matricula

			item.Fk_ConfiguracoesSintesesCaderneta = varFk_ConfiguracoesSintesesCaderneta

			item.SinteseGlobalFinalPeriodo1 = varSinteseGlobalFinalPeriodo1

			item.SinteseGlobalFinalPeriodo2 = varSinteseGlobalFinalPeriodo2

			item.SinteseGlobalFinalPeriodo3 = varSinteseGlobalFinalPeriodo3

			item.AnoLectivo = varAnoLectivo

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

		    ' Inside a web request the user name comes from the HTTP context; outside one, such as
		    ' in a service or test, it comes from the current thread's principal.
		    If System.Web.HttpContext.Current IsNot Nothing Then
		        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		    Else
		        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		    End If
		End Sub

		''' <summary>
		''' Overwrites the row whose key is varPk_StinteseGlobaisFinal with all the given values. It
		''' does not load the existing row first, so every column, including the creation audit
		''' fields, takes the arguments passed here.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_StinteseGlobaisFinal As Integer,varFk_Aluno As Integer,varFk_Matricula As Integer,varFk_ConfiguracoesSintesesCaderneta As Integer,varSinteseGlobalFinalPeriodo1 As String,varSinteseGlobalFinalPeriodo2 As String,varSinteseGlobalFinalPeriodo3 As String,varAnoLectivo As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			Dim item As New SintesesGlobaisFinalCadernetum()

			item.Pk_StinteseGlobaisFinal = varPk_StinteseGlobaisFinal

			item.Fk_Aluno = varFk_Aluno

			item.Fk_Matricula = varFk_Matricula

			item.Fk_ConfiguracoesSintesesCaderneta = varFk_ConfiguracoesSintesesCaderneta

			item.SinteseGlobalFinalPeriodo1 = varSinteseGlobalFinalPeriodo1

			item.SinteseGlobalFinalPeriodo2 = varSinteseGlobalFinalPeriodo2

			item.SinteseGlobalFinalPeriodo3 = varSinteseGlobalFinalPeriodo3

			item.AnoLectivo = varAnoLectivo

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			' Without this flag, the MarkNew in the constructor would make Save insert a new row
			' instead of updating the existing one.
			item.IsNew = False
            
		    If System.Web.HttpContext.Current IsNot Nothing Then
		        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		    Else
		        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		    End If
		End Sub

#Region "Typed Columns"
		''' <summary>
		''' Positional lookup: index 0 is valid only because the primary key is the first column
		''' added in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property Pk_StinteseGlobaisFinalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_ConfiguracoesSintesesCadernetaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property SinteseGlobalFinalPeriodo1Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property SinteseGlobalFinalPeriodo2Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property SinteseGlobalFinalPeriodo3Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property

		Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Index 8 matches the ninth Add call, the CreatedOn column.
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
				' Index 11 is the last column added, so the schema has twelve columns, numbered 0
				' to 11.
				Return Schema.Columns(11)
			End Get
		End Property

#End Region

#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names used by every property getter and setter; each string
		''' must match a ColumnName set in GetTableSchema, including its casing such as "PK_" and
		''' "FK_".
		''' </summary>
		Public Structure Columns

			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member, so this field
			''' exists even though only the shared fields are used.
			''' </summary>
			Dim x As Integer
			Public Shared Pk_StinteseGlobaisFinal As String = "PK_StinteseGlobaisFinal"
			Public Shared Fk_Aluno As String = "FK_Aluno"
			Public Shared Fk_Matricula As String = "FK_Matricula"
			Public Shared Fk_ConfiguracoesSintesesCaderneta As String = "FK_ConfiguracoesSintesesCaderneta"
			Public Shared SinteseGlobalFinalPeriodo1 As String = "SinteseGlobalFinalPeriodo1"
			Public Shared SinteseGlobalFinalPeriodo2 As String = "SinteseGlobalFinalPeriodo2"
			Public Shared SinteseGlobalFinalPeriodo3 As String = "SinteseGlobalFinalPeriodo3"
			Public Shared AnoLectivo As String = "AnoLectivo"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
		End Structure

#End Region
	End Class
End Namespace
