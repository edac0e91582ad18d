' Maps one row of the CA_MonitorizacaoDia table (dbo schema, reached through the provider named
' "SubSonicProviderEnsinoBasico") onto a SubSonic ActiveRecord with typed properties. Every
' constructor first calls SetSQLProps, which builds the column schema once, stores it in
' BaseSchema and registers it with the provider, so loads and queries share one column list.
' Properties read and write through GetColumnValue and SetColumnValue using the names in the
' Columns structure. They map database nulls to 0 or to 1 January 1900, and separate HasValue
' flags report and set nullness. The shared Insert and Update methods fill a fresh instance and
' save it under the current web or thread user name.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' This is an ActiveRecord class which wraps the CA_MonitorizacaoDia table.
	''' </summary>
	<Serializable()> _
	Public Class MonitorizacaoDium
        Inherits ActiveRecord(Of MonitorizacaoDium)
        #Region ".ctors and Default Settings"

		''' <summary>
		''' Creates an unsaved record: SetDefaults applies the code defaults, then MarkNew flags the
		''' record so Save issues an insert.
		''' </summary>
		Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
		End Sub

		''' <summary>
		''' ForceDefaults pulls database defaults only when the flag is True; with False neither
		''' ForceDefaults nor SetDefaults runs, so columns start unset.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

		''' <summary>
		''' Lets every constructor that starts from code defaults make the same single call.
		''' </summary>
		Private Sub InitSetDefaults()
            SetDefaults()
		End Sub

		''' <summary>
		''' Applies defaults first, then LoadByKey fills the record from the row whose primary key
		''' matches keyID.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads the record where columnName equals columnValue; columnName is expected to be one
		''' of the Columns names, e.g. Columns.Fk_Avaliacao.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName,columnValue)
		End Sub

		''' <summary>
		''' Safe to call from every constructor because GetTableSchema returns at once when
		''' IsSchemaInitialized is already set.
		''' </summary>
		Protected Shared Sub SetSQLProps()
            GetTableSchema()
		End Sub

		#End Region

		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema lazily when BaseSchema is still Nothing, so shared callers such as
		''' CreateQuery and the typed column properties work before any instance exists.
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
        ''' The order of the Columns.Add calls fixes the positional indexes 0 to 8 that the typed
        ''' column properties rely on; inserting or reordering a column here shifts every one of
        ''' them.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("CA_MonitorizacaoDia", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkDiaMonitorizacao As New TableSchema.TableColumn(schema)
                ' Identity primary key: the database assigns it on insert, so new records leave it
                ' unset and Update must supply it.
                colvarPkDiaMonitorizacao.ColumnName = "PK_DiaMonitorizacao"
                colvarPkDiaMonitorizacao.DataType = DbType.Int32
                colvarPkDiaMonitorizacao.MaxLength = 0
                colvarPkDiaMonitorizacao.AutoIncrement = True
                colvarPkDiaMonitorizacao.IsNullable = False
                colvarPkDiaMonitorizacao.IsPrimaryKey = True
                colvarPkDiaMonitorizacao.IsForeignKey = False
                colvarPkDiaMonitorizacao.IsReadOnly = False

                schema.Columns.Add(colvarPkDiaMonitorizacao)

                Dim colvarFkMonitorizacao As New TableSchema.TableColumn(schema)
                ' Nullable integer, not flagged as a foreign key in this schema; its property
                ' reads null as 0.
                colvarFkMonitorizacao.ColumnName = "FK_Monitorizacao"
                colvarFkMonitorizacao.DataType = DbType.Int32
                colvarFkMonitorizacao.MaxLength = 0
                colvarFkMonitorizacao.AutoIncrement = False
                colvarFkMonitorizacao.IsNullable = True
                colvarFkMonitorizacao.IsPrimaryKey = False
                colvarFkMonitorizacao.IsForeignKey = False
                colvarFkMonitorizacao.IsReadOnly = False

                schema.Columns.Add(colvarFkMonitorizacao)

                Dim colvarFkAvaliacao As New TableSchema.TableColumn(schema)
                colvarFkAvaliacao.ColumnName = "FK_Avaliacao"
                colvarFkAvaliacao.DataType = DbType.Int32
                colvarFkAvaliacao.MaxLength = 0
                colvarFkAvaliacao.AutoIncrement = False
                colvarFkAvaliacao.IsNullable = True
                colvarFkAvaliacao.IsPrimaryKey = False
                colvarFkAvaliacao.IsForeignKey = False
                colvarFkAvaliacao.IsReadOnly = False

                schema.Columns.Add(colvarFkAvaliacao)

                Dim colvarData As New TableSchema.TableColumn(schema)
                ' Stored as text of at most 50 ANSI characters rather than as a date type, so
                ' whatever is held here is a string whose format is left to callers.
                colvarData.ColumnName = "Data"
                colvarData.DataType = DbType.AnsiString
                colvarData.MaxLength = 50
                colvarData.AutoIncrement = False
                colvarData.IsNullable = True
                colvarData.IsPrimaryKey = False
                colvarData.IsForeignKey = False
                colvarData.IsReadOnly = False

                schema.Columns.Add(colvarData)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False

                schema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False

                schema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False

                schema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                schema.Columns.Add(colvarModifiedBy)

                Dim colvarObsAvaliacao As New TableSchema.TableColumn(schema)
                colvarObsAvaliacao.ColumnName = "ObsAvaliacao"
                colvarObsAvaliacao.DataType = DbType.AnsiString
                ' Longest text column, capped at 2000 ANSI characters.
                colvarObsAvaliacao.MaxLength = 2000
                colvarObsAvaliacao.AutoIncrement = False
                colvarObsAvaliacao.IsNullable = True
                colvarObsAvaliacao.IsPrimaryKey = False
                colvarObsAvaliacao.IsForeignKey = False
                colvarObsAvaliacao.IsReadOnly = False

                schema.Columns.Add(colvarObsAvaliacao)

                ' Assigning BaseSchema lets later Schema reads skip the rebuild; the same object
                ' is then registered with the provider under the table name.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_MonitorizacaoDia", schema)
            End If
        End Sub

		#End Region

        #Region "Querys"

        ''' <summary>
        ''' Touching Schema guarantees the schema is built before the Query is created over this
        ''' table.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

        #End Region

		#Region "Columns Struct"
        ''' <summary>
        ''' Column-name strings used by every property accessor and usable by callers in LoadByParam
        ''' or query filters; each must match a ColumnName set in GetTableSchema.
        ''' </summary>
        Public Structure Columns
            
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member; this field meets
            ''' that rule since every other member is Shared.
            ''' </summary>
            Dim x As Int32

			Public Shared Pk_DiaMonitorizacao As String = "PK_DiaMonitorizacao"
			Public Shared Fk_Monitorizacao As String = "FK_Monitorizacao"
			Public Shared Fk_Avaliacao As String = "FK_Avaliacao"
			Public Shared Data As String = "Data"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared ObsAvaliacao As String = "ObsAvaliacao"

		End Structure

		#End Region

		#Region "Properties"

        <XmlAttribute("Pk_DiaMonitorizacao")> _
        Public Property Pk_DiaMonitorizacao() As Integer
			Get
				' Read directly as Integer because the primary key column is non-nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_DiaMonitorizacao)
			End Get
			Set
				SetColumnValue(Columns.Pk_DiaMonitorizacao, value)
			End Set
		End Property

		<XmlAttribute("Fk_Monitorizacao")> _
		Public Property Fk_Monitorizacao() As Integer
			Get
				' Null reads as 0, so a stored 0 and a missing value look the same here;
				' Fk_MonitorizacaoHasValue tells them apart.
				Dim varValue As System.Nullable(Of Int32) = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_Monitorizacao)
				If varValue Is Nothing Then Return 0
				Return varValue.Value
			End Get
			Set
				SetColumnValue(Columns.Fk_Monitorizacao, value)
			End Set
		End Property
		''' <summary>
		''' Reading reports whether the column is non-null. Setting False writes null; setting True
		''' writes 0 only when the column is currently null and otherwise keeps the value, e.g. 12
		''' stays 12.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_MonitorizacaoHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_Monitorizacao) IsNot Nothing
			End Get
			Set
				Dim varCurVal As System.Nullable(Of Int32) = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_Monitorizacao)
				If value = False Then
					SetColumnValue(Columns.Fk_Monitorizacao, CType(Nothing, System.Nullable(Of Int32)))
				ElseIf value = True And varCurVal Is Nothing Then
					SetColumnValue(Columns.Fk_Monitorizacao, CType(0, System.Nullable(Of Int32)))
				End If
			End Set
		End Property

		<XmlAttribute("Fk_Avaliacao")> _
		Public Property Fk_Avaliacao() As Integer
			Get
				' Same null-to-0 mapping as Fk_Monitorizacao; check Fk_AvaliacaoHasValue to tell a
				' stored 0 from null.
				Dim varValue As System.Nullable(Of Int32) = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_Avaliacao)
				If varValue Is Nothing Then Return 0
				Return varValue.Value
			End Get
			Set
				SetColumnValue(Columns.Fk_Avaliacao, value)
			End Set
		End Property
		''' <summary>
		''' Setting False clears the column to null; True on a null column writes 0, and on a
		''' non-null column changes nothing.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_AvaliacaoHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_Avaliacao) IsNot Nothing
			End Get
			Set
				Dim varCurVal As System.Nullable(Of Int32) = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_Avaliacao)
				If value = False Then
					SetColumnValue(Columns.Fk_Avaliacao, CType(Nothing, System.Nullable(Of Int32)))
				ElseIf value = True And varCurVal Is Nothing Then
					SetColumnValue(Columns.Fk_Avaliacao, CType(0, System.Nullable(Of Int32)))
				End If
			End Set
		End Property

		<XmlAttribute("Data")> _
		Public Property Data() As String
			Get
				Return GetColumnValue(Of String)(Columns.Data)
			End Get
			Set
				SetColumnValue(Columns.Data, value)
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' A null column reads as 1 January 1900, the same placeholder that
				' CreatedOnHasValue writes when set True on a null column.
				Dim varmyDate As DateTime? = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If varmyDate Is Nothing Then Return New DateTime(1900, 1, 1)
				Return varmyDate.Value
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		''' <summary>
		''' Follows the integer flags' pattern, with New DateTime(1900, 1, 1) as the value written
		''' by True when the column is null.
		''' </summary>
		<XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing
			End Get
			Set
				Dim varCurVal As DateTime? = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				If value = False Then
					SetColumnValue(Columns.CreatedOn, CType(Nothing, DateTime?))
				ElseIf value = True And varCurVal Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, CType(New DateTime(1900, 1, 1), DateTime?))
				End If
			End Set
		End Property

		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				' Null reads as 1 January 1900; ModifiedOnHasValue tells that apart from a stored
				' date.
				Dim varmyDate As DateTime? = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If varmyDate Is Nothing Then Return New DateTime(1900, 1, 1)
				Return varmyDate.Value
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing
			End Get
			Set
				Dim varCurVal As DateTime? = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				If value = False Then
					SetColumnValue(Columns.ModifiedOn, CType(Nothing, DateTime?))
				ElseIf value = True And varCurVal Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, CType(New DateTime(1900, 1, 1), DateTime?))
				End If
			End Set
		End Property

		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property

		<XmlAttribute("ObsAvaliacao")> _
		Public Property ObsAvaliacao() As String
			Get
				Return GetColumnValue(Of String)(Columns.ObsAvaliacao)
			End Get
			Set
				SetColumnValue(Columns.ObsAvaliacao, value)
			End Set
		End Property

		#End Region

        #Region "Public Methods"

        ''' <summary>
        ''' Each argument goes through a non-nullable property, so this never stores null in the
        ''' integer or date columns: passing 0 stores 0 and a date is always written. The
        ''' parameterless constructor marks the item new, so Save inserts and the database assigns
        ''' the identity key.
        ''' </summary>
        Public Shared Sub Insert(varFk_Monitorizacao As Integer, varFk_Avaliacao As Integer, varData As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varObsAvaliacao As String)
            Dim item As New MonitorizacaoDium()

            item.Fk_Monitorizacao = varFk_Monitorizacao

            item.Fk_Avaliacao = varFk_Avaliacao

            item.Data = varData

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.ObsAvaliacao = varObsAvaliacao

            ' The audit user name comes from the request user when an HttpContext exists,
            ' otherwise from the current thread's principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Builds a record without loading the existing row, so every listed column, CreatedOn and
        ''' CreatedBy included, is written from the arguments.
        ''' </summary>
        Public Shared Sub Update(varPk_DiaMonitorizacao As Integer, varFk_Monitorizacao As Integer, varFk_Avaliacao As Integer, varData As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varObsAvaliacao As String)
            Dim item As New MonitorizacaoDium()

            item.Pk_DiaMonitorizacao = varPk_DiaMonitorizacao

            item.Fk_Monitorizacao = varFk_Monitorizacao

            item.Fk_Avaliacao = varFk_Avaliacao

            item.Data = varData

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.ObsAvaliacao = varObsAvaliacao

            ' Clearing IsNew makes Save issue an update keyed on Pk_DiaMonitorizacao instead of an
            ' insert.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        #End Region

        #Region "Typed Columns"

        ''' <summary>
        ''' Fetched by position 0, so it depends on the Add order in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_DiaMonitorizacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_MonitorizacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_AvaliacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property

		Public Shared ReadOnly Property ObsAvaliacaoColumn() As TableSchema.TableColumn
			Get
				' Position 8 is the last column added; a column appended in GetTableSchema would
				' take index 9.
				Return Schema.Columns(8)
			End Get
		End Property

        #End Region

    End Class

End Namespace
