' Maps three database tables to SubSonic ActiveRecord classes and provides three ActiveList
' collections that can prune their loaded items in memory. Each record class builds its table's
' column definitions once, stores them in BaseSchema and registers them with the
' SubSonicProviderVencimentosP provider. Typed properties then read and write column values by the
' names held in each nested Columns structure. Every constructor calls SetSQLProps before anything
' else, so the schema exists before defaults are applied or a row is loaded. The shared Insert and
' Update helpers build a fresh record, copy their arguments into it and save it under the current
' user's name.
Option Strict Off
Option Explicit On
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC

#Region " Me_DispensaSituacao_Pd "

	'''<summary>
	''' This is an ActiveRecord class which wraps the ME_DispensaSituacao_PD table.
	'''</summary>
    <Serializable()> _
	Public Class Me_DispensaSituacao_Pd
        Inherits ActiveRecord(Of Me_DispensaSituacao_Pd)

		#Region " Constructors "

        ''' <summary>
        ''' Builds the schema first so the column list exists when SetDefaults runs, then applies
        ''' the defaults and marks the record new, so a later Save inserts a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults. With False the
        ''' record starts with no defaults applied; with True, ForceDefaults is used instead. Either
        ''' way the record is marked new.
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
        ''' Loads the row whose primary key (ID) equals keyID. The schema is set up first because
        ''' the load is built from it.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by any column name and value. columnName is a database column name, such as the
        ''' strings held in Columns.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

		#End Region

		#Region " Schema and Query Accessor  "

        ''' <summary>
        ''' Shared entry point used by every constructor and by Schema. It delegates to
        ''' GetTableSchema, which does real work only on the first call.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

		''' <summary>
		''' Builds the schema lazily on first access, so CreateQuery and the typed column properties
		''' work even before any instance has been constructed.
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
        ''' Builds the column definitions only while the base class reports the schema as not yet
        ''' initialized. It then stores them in BaseSchema and registers them with the provider
        ''' under the table name, which lets later queries by that name find the table. The provider
        ''' name here must match the one passed to DataService.GetInstance.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("ME_DispensaSituacao_PD", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                schema.Columns = New TableSchema.TableColumnCollection
                schema.SchemaName = "dbo"
                'columns

                Dim colvarId As New TableSchema.TableColumn(schema)
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                ' ID is auto-increment in this table, which is why Insert below takes no ID
                ' argument and leaves the value to the database.
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False
                schema.Columns.Add(colvarId)

                Dim colvarCodSituacao As New TableSchema.TableColumn(schema)
                colvarCodSituacao.ColumnName = "CodSituacao"
                colvarCodSituacao.DataType = DbType.Int32
                colvarCodSituacao.MaxLength = 0
                colvarCodSituacao.AutoIncrement = False
                ' CodSituacao may be null, which is why its property getter reads a Nullable(Of
                ' Integer) rather than a plain Integer.
                colvarCodSituacao.IsNullable = True
                colvarCodSituacao.IsPrimaryKey = False
                colvarCodSituacao.IsForeignKey = False
                colvarCodSituacao.IsReadOnly = False
                schema.Columns.Add(colvarCodSituacao)

                Dim colvarDispensaSituacao As New TableSchema.TableColumn(schema)
                colvarDispensaSituacao.ColumnName = "DispensaSituacao"
                colvarDispensaSituacao.DataType = DbType.AnsiString
                colvarDispensaSituacao.MaxLength = 255
                colvarDispensaSituacao.AutoIncrement = False
                colvarDispensaSituacao.IsNullable = True
                colvarDispensaSituacao.IsPrimaryKey = False
                colvarDispensaSituacao.IsForeignKey = False
                colvarDispensaSituacao.IsReadOnly = False
                schema.Columns.Add(colvarDispensaSituacao)

                Dim colvarCargo As New TableSchema.TableColumn(schema)
                colvarCargo.ColumnName = "Cargo"
                colvarCargo.DataType = DbType.AnsiString
                colvarCargo.MaxLength = 50
                colvarCargo.AutoIncrement = False
                colvarCargo.IsNullable = True
                colvarCargo.IsPrimaryKey = False
                colvarCargo.IsForeignKey = False
                colvarCargo.IsReadOnly = False
                schema.Columns.Add(colvarCargo)

                ' BaseSchema is assigned only after all four columns are added. The order of the
                ' Add calls fixes the positions 0 to 3 that the typed column properties rely on.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("ME_DispensaSituacao_PD", schema)
            End If
        End Sub

        ''' <summary>
        ''' Going through Schema rather than BaseSchema guarantees that the schema has been built
        ''' before the Query is created.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

		#End Region

		#Region " Props"

        <XmlAttribute("Id")> _
        Public Property Id() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id, value)
            End Set
        End Property

        <XmlAttribute("CodSituacao")> _
        Public Property CodSituacao() As Integer
            Get
                ' A null database value is reported as 0, so a stored 0 and a missing value look
                ' the same here. Use CodSituacaoHasValue to tell them apart.
                Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodSituacao)
                If Not prop.HasValue Then
                    Return 0
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.CodSituacao, value)
            End Set
        End Property

''' <summary>
''' XmlIgnore keeps this flag out of serialized XML, because it only reflects whether CodSituacao is
''' null.
''' </summary>
<XmlIgnore()> _
        Public Property CodSituacaoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodSituacao) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Setting False clears the column to null. Setting True writes 0 only when the
                ' column is currently null, so an existing value such as 7 stays 7.
                Dim x As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodSituacao)
                If Not value Then
                    SetColumnValue(Columns.CodSituacao, Nothing)
                ElseIf value And (x Is Nothing) Then
                    SetColumnValue(Columns.CodSituacao, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DispensaSituacao")> _
        Public Property DispensaSituacao() As String
            Get
                Return GetColumnValue(Of String)(Columns.DispensaSituacao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DispensaSituacao, value)
            End Set
        End Property

        <XmlAttribute("Cargo")> _
        Public Property Cargo() As String
            Get
                Return GetColumnValue(Of String)(Columns.Cargo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Cargo, value)
            End Set
        End Property

		#End Region

		#Region " Insert and Update "

        ''' <summary>
        ''' Insert takes no ID because the column is auto-increment. The default constructor has
        ''' already marked the item new, so Save inserts.
        ''' </summary>
        Public Shared Sub Insert(ByVal varCodSituacao As Integer, ByVal varDispensaSituacao As String, ByVal varCargo As String)
            Dim item As New Me_DispensaSituacao_Pd()
            item.CodSituacao = varCodSituacao
            item.DispensaSituacao = varDispensaSituacao
            item.Cargo = varCargo
            ' The user name passed to Save comes from the web request's user when an HttpContext
            ' exists. Otherwise it comes from the thread's current principal, for example in a
            ' batch or service process.
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Update builds a new object instead of loading the row, so all four values come from the
        ''' arguments. Callers therefore pass each value they want stored, not only the changed
        ''' ones.
        ''' </summary>
        Public Shared Sub Update(ByVal varId As Integer, ByVal varCodSituacao As Integer, ByVal varDispensaSituacao As String, ByVal varCargo As String)
            Dim item As New Me_DispensaSituacao_Pd()
            item.Id = varId
            item.CodSituacao = varCodSituacao
            item.DispensaSituacao = varDispensaSituacao
            item.Cargo = varCargo
            ' Clearing IsNew makes Save update the row identified by Id. Without it, the MarkNew
            ' from the default constructor would make Save insert a new row.
            item.IsNew = False
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

		#End Region

		#Region " Typed Columns "

        ''' <summary>
        ''' The typed column accessors index Schema.Columns by position and so follow the Add order
        ''' in GetTableSchema: 0 is ID, 1 CodSituacao, 2 DispensaSituacao and 3 Cargo.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property CodSituacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DispensaSituacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property CargoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

		#End Region

		#Region " Columns Struct "

		''' <summary>
		''' The shared strings are the keys passed to GetColumnValue and SetColumnValue. They must
		''' match the schema's ColumnName values exactly; for example, Id holds "ID", not "Id".
		''' </summary>
		Public Structure Columns

			Public x As Integer
			Public Shared Id As String = "ID"
			Public Shared CodSituacao As String = "CodSituacao"
			Public Shared DispensaSituacao As String = "DispensaSituacao"
			Public Shared Cargo As String = "Cargo"

		End Structure

		#End Region


#Region "ATTRIBUTE Romove Bad Chars"
#End Region

    End Class

#End Region

#Region " Me_Distrito "

	'''<summary>
	''' Strongly-typed collection for the Me_Distrito class.
	'''</summary>
    <Serializable()> _
	Public Class Me_DistritoCollection
        Inherits ActiveList(Of Me_Distrito, Me_DistritoCollection)

		Public Sub New()
		End Sub

		''' <summary>
		''' Removes from this same list every item that fails an Equals condition in wheres, then
		''' returns the list itself rather than a copy. Conditions combine as AND: an item stays
		''' only if it passes all of them.
		''' </summary>
		Public Function Filter() As Me_DistritoCollection
			' Walking from the last index down to 0 means Remove only shifts items that have
			' already been visited. A forward loop would skip the item that moves into the removed
			' slot.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As Me_Distrito = Me(i)
				' A fresh remove flag is used for each condition, so only the current condition
				' decides whether the item goes.
				For Each Where As SubSonic.Where In Me.wheres
					Dim remove As Boolean = False
					' The condition's column name is looked up as a property name of the item,
					' using a case-insensitive reflection match.
					Dim p As System.Reflection.PropertyInfo = item.GetType.GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

					If (p.CanRead) Then
						Dim value As Object = p.GetValue(item, Nothing)
						' Only Equals comparisons are evaluated. Any other Comparison value leaves
						' remove as False, so such a condition keeps every item.
						Select Case Where.Comparison
							Case SubSonic.Comparison.Equals
								' Object.Equals checks both value and boxed type. With Id = 5 and
								' a condition value of 5 as Integer, the item is kept. If the
								' condition holds 5 as a Long, the types differ and the item is
								' removed.
								If Not Object.Equals(value, Where.ParameterValue) Then
									remove = True
								End If
						End Select
					End If

					' The first failing condition removes the item, and Exit For skips the
					' remaining conditions because the item is already gone. With two conditions
					' where the first fails, the second is never checked.
					If remove Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function


	End Class

	'''<summary>
	''' This is an ActiveRecord class which wraps the ME_Distritos table.
	'''</summary>
    <Serializable()> _
	Public Class Me_Distrito
        Inherits ActiveRecord(Of Me_Distrito)

		#Region " Constructors "

        ''' <summary>
        ''' Same order as the other record classes: schema first, then defaults, then the new mark,
        ''' so Save inserts.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Applies no defaults unless useDatabaseDefaults is True, in which case ForceDefaults is
        ''' used instead of SetDefaults.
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
        ''' Loads by ID. SetSQLProps must run first because the key lookup uses the schema.
        ''' </summary>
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

		#End Region

		#Region " Schema and Query Accessor  "

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property

        ''' <summary>
        ''' Defines ME_Distritos with four columns and registers it with the same provider used by
        ''' the other record classes, under the name ME_Distritos.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("ME_Distritos", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                schema.Columns = New TableSchema.TableColumnCollection
                schema.SchemaName = "dbo"
                'columns

                Dim colvarId As New TableSchema.TableColumn(schema)
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                ' ID is not auto-increment here, so the database does not assign it and Insert
                ' requires the caller to supply it.
                colvarId.AutoIncrement = False
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False
                schema.Columns.Add(colvarId)

                Dim colvarCodDist As New TableSchema.TableColumn(schema)
                colvarCodDist.ColumnName = "CodDist"
                colvarCodDist.DataType = DbType.AnsiString
                colvarCodDist.MaxLength = 255
                colvarCodDist.AutoIncrement = False
                colvarCodDist.IsNullable = True
                colvarCodDist.IsPrimaryKey = False
                colvarCodDist.IsForeignKey = False
                colvarCodDist.IsReadOnly = False
                schema.Columns.Add(colvarCodDist)

                Dim colvarDistrito As New TableSchema.TableColumn(schema)
                colvarDistrito.ColumnName = "Distrito"
                colvarDistrito.DataType = DbType.AnsiString
                colvarDistrito.MaxLength = 255
                colvarDistrito.AutoIncrement = False
                colvarDistrito.IsNullable = True
                colvarDistrito.IsPrimaryKey = False
                colvarDistrito.IsForeignKey = False
                colvarDistrito.IsReadOnly = False
                schema.Columns.Add(colvarDistrito)

                Dim colvarDistritoAscii As New TableSchema.TableColumn(schema)
                colvarDistritoAscii.ColumnName = "DistritoAscii"
                colvarDistritoAscii.DataType = DbType.AnsiString
                colvarDistritoAscii.MaxLength = 255
                colvarDistritoAscii.AutoIncrement = False
                colvarDistritoAscii.IsNullable = True
                colvarDistritoAscii.IsPrimaryKey = False
                colvarDistritoAscii.IsForeignKey = False
                colvarDistritoAscii.IsReadOnly = False
                schema.Columns.Add(colvarDistritoAscii)

                ' Add order fixes the typed column positions: 0 is ID, 1 CodDist, 2 Distrito and 3
                ' DistritoAscii.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("ME_Distritos", schema)
            End If
        End Sub

        ''' <summary>
        ''' Reads Schema so the table definition is built on demand before the Query is created.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

		#End Region

		#Region " Props"

        <XmlAttribute("Id")> _
        Public Property Id() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id, value)
            End Set
        End Property

        <XmlAttribute("CodDist")> _
        Public Property CodDist() As String
            Get
                Return GetColumnValue(Of String)(Columns.CodDist)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CodDist, value)
            End Set
        End Property

        <XmlAttribute("Distrito")> _
        Public Property Distrito() As String
            Get
                Return GetColumnValue(Of String)(Columns.Distrito)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Distrito, value)
            End Set
        End Property

        <XmlAttribute("DistritoAscii")> _
        Public Property DistritoAscii() As String
            Get
                Return GetColumnValue(Of String)(Columns.DistritoAscii)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DistritoAscii, value)
            End Set
        End Property

		#End Region

		#Region " Insert and Update "

        ''' <summary>
        ''' Unlike the DispensaSituacao record, Insert takes varId because ID is a plain key here.
        ''' Duplicate IDs are left to the database to accept or reject on Save.
        ''' </summary>
        Public Shared Sub Insert(ByVal varId As Integer, ByVal varCodDist As String, ByVal varDistrito As String, ByVal varDistritoAscii As String)
            Dim item As New Me_Distrito()
            item.Id = varId
            item.CodDist = varCodDist
            item.Distrito = varDistrito
            item.DistritoAscii = varDistritoAscii
            ' Chooses the user name for Save from the web request's user if there is one,
            ' otherwise from the thread principal.
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        Public Shared Sub Update(ByVal varId As Integer, ByVal varCodDist As String, ByVal varDistrito As String, ByVal varDistritoAscii As String)
            Dim item As New Me_Distrito()
            item.Id = varId
            item.CodDist = varCodDist
            item.Distrito = varDistrito
            item.DistritoAscii = varDistritoAscii
            ' Without this line, Save would try to insert a row with an existing ID instead of
            ' updating it.
            item.IsNew = False
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

		#End Region

		#Region " Typed Columns "

        ''' <summary>
        ''' Position 0 is ID only because colvarId is the first column added in GetTableSchema.
        ''' Reordering those Add calls changes what every typed column accessor returns.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property CodDistColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DistritoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DistritoAsciiColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

		#End Region

		#Region " Columns Struct "

		''' <summary>
		''' These names are the lookup keys for the properties above, so a renamed database column
		''' must be changed both here and in GetTableSchema.
		''' </summary>
		Public Structure Columns

			Public x As Integer
			Public Shared Id As String = "ID"
			Public Shared CodDist As String = "CodDist"
			Public Shared Distrito As String = "Distrito"
			Public Shared DistritoAscii As String = "DistritoAscii"

		End Structure

		#End Region


#Region "ATTRIBUTE Romove Bad Chars"
#End Region

    End Class

#End Region

#Region " Me_EnsinoRegular_Ou_Recorrente "

	'''<summary>
	''' Strongly-typed collection for the Me_EnsinoRegular_Ou_Recorrente class.
	'''</summary>
    <Serializable()> _
	Public Class Me_EnsinoRegular_Ou_RecorrenteCollection
        Inherits ActiveList(Of Me_EnsinoRegular_Ou_Recorrente, Me_EnsinoRegular_Ou_RecorrenteCollection)

		Public Sub New()
		End Sub

		''' <summary>
		''' Same in-place pruning as Me_DistritoCollection.Filter, applied to
		''' Me_EnsinoRegular_Ou_Recorrente items. The list is modified and returned.
		''' </summary>
		Public Function Filter() As Me_EnsinoRegular_Ou_RecorrenteCollection
			' Backward iteration keeps the remaining indexes valid while items are removed.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As Me_EnsinoRegular_Ou_Recorrente = Me(i)
				For Each Where As SubSonic.Where In Me.wheres
					Dim remove As Boolean = False
					' The condition's column name is looked up as a property name, with a
					' case-insensitive match.
					Dim p As System.Reflection.PropertyInfo = item.GetType.GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

					If (p.CanRead) Then
						Dim value As Object = p.GetValue(item, Nothing)
						Select Case Where.Comparison
							Case SubSonic.Comparison.Equals
								' For the Codigo property, a null column reads back as 0, so an
								' Equals condition with the Integer 0 keeps rows whose Codigo is
								' null as well as rows that store 0.
								If Not Object.Equals(value, Where.ParameterValue) Then
									remove = True
								End If
						End Select
					End If

					' Removes on the first failing condition and skips any remaining conditions
					' for that item.
					If remove Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function


	End Class

	'''<summary>
	''' This is an ActiveRecord class which wraps the ME_EnsinoRegular_ou_Recorrente table.
	'''</summary>
    <Serializable()> _
	Public Class Me_EnsinoRegular_Ou_Recorrente
        Inherits ActiveRecord(Of Me_EnsinoRegular_Ou_Recorrente)

		#Region " Constructors "

        ''' <summary>
        ''' Schema, then defaults, then the new mark, as in the other record classes.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' With False, neither SetDefaults nor ForceDefaults runs. Only MarkNew follows
        ''' SetSQLProps.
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
        ''' Fetches the row by ID after the schema is ready.
        ''' </summary>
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

		#End Region

		#Region " Schema and Query Accessor  "

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property

        ''' <summary>
        ''' Defines ME_EnsinoRegular_ou_Recorrente with three columns. The mixed-case name is the
        ''' one used for both the Table object and the provider registration.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("ME_EnsinoRegular_ou_Recorrente", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                schema.Columns = New TableSchema.TableColumnCollection
                schema.SchemaName = "dbo"
                'columns

                Dim colvarId As New TableSchema.TableColumn(schema)
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                ' ID is not auto-increment, so the caller supplies it on Insert.
                colvarId.AutoIncrement = False
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False
                schema.Columns.Add(colvarId)

                Dim colvarCodigo As New TableSchema.TableColumn(schema)
                colvarCodigo.ColumnName = "Codigo"
                colvarCodigo.DataType = DbType.Int32
                colvarCodigo.MaxLength = 0
                colvarCodigo.AutoIncrement = False
                colvarCodigo.IsNullable = True
                colvarCodigo.IsPrimaryKey = False
                colvarCodigo.IsForeignKey = False
                colvarCodigo.IsReadOnly = False
                schema.Columns.Add(colvarCodigo)

                Dim colvarDesignacao As New TableSchema.TableColumn(schema)
                colvarDesignacao.ColumnName = "Designacao"
                colvarDesignacao.DataType = DbType.AnsiString
                colvarDesignacao.MaxLength = 255
                colvarDesignacao.AutoIncrement = False
                colvarDesignacao.IsNullable = True
                colvarDesignacao.IsPrimaryKey = False
                colvarDesignacao.IsForeignKey = False
                colvarDesignacao.IsReadOnly = False
                schema.Columns.Add(colvarDesignacao)

                ' Only three columns are added, so the typed column accessors use positions 0 to
                ' 2.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("ME_EnsinoRegular_ou_Recorrente", schema)
            End If
        End Sub

        Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

		#End Region

		#Region " Props"

        <XmlAttribute("Id")> _
        Public Property Id() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id, value)
            End Set
        End Property

        <XmlAttribute("Codigo")> _
        Public Property Codigo() As Integer
            Get
                ' Null maps to 0, just as for CodSituacao. CodigoHasValue distinguishes a stored 0
                ' from null.
                Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Codigo)
                If Not prop.HasValue Then
                    Return 0
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Codigo, value)
            End Set
        End Property

<XmlIgnore()> _
        Public Property CodigoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Codigo) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Setting the flag to False nulls Codigo. Setting it to True sets 0 only if the
                ' column is currently null and otherwise keeps the current value.
                Dim x As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Codigo)
                If Not value Then
                    SetColumnValue(Columns.Codigo, Nothing)
                ElseIf value And (x Is Nothing) Then
                    SetColumnValue(Columns.Codigo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Designacao")> _
        Public Property Designacao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Designacao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Designacao, value)
            End Set
        End Property

		#End Region

		#Region " Insert and Update "

        ''' <summary>
        ''' Copies all three arguments, including the caller-chosen ID, into a new record and saves
        ''' it as an insert.
        ''' </summary>
        Public Shared Sub Insert(ByVal varId As Integer, ByVal varCodigo As Integer, ByVal varDesignacao As String)
            Dim item As New Me_EnsinoRegular_Ou_Recorrente()
            item.Id = varId
            item.Codigo = varCodigo
            item.Designacao = varDesignacao
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        Public Shared Sub Update(ByVal varId As Integer, ByVal varCodigo As Integer, ByVal varDesignacao As String)
            Dim item As New Me_EnsinoRegular_Ou_Recorrente()
            item.Id = varId
            item.Codigo = varCodigo
            item.Designacao = varDesignacao
            ' Marks the record as existing so Save updates the row keyed by varId.
            item.IsNew = False
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

		#End Region

		#Region " Typed Columns "

        ''' <summary>
        ''' Position 0 is ID, 1 Codigo and 2 Designacao, following the Add order in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

		#End Region

		#Region " Columns Struct "

		''' <summary>
		''' The strings must match the ColumnName values set in GetTableSchema, because the
		''' properties look up values by these names.
		''' </summary>
		Public Structure Columns

			Public x As Integer
			Public Shared Id As String = "ID"
			Public Shared Codigo As String = "Codigo"
			Public Shared Designacao As String = "Designacao"

		End Structure

		#End Region


#Region "ATTRIBUTE Romove Bad Chars"
#End Region

    End Class

#End Region

#Region " Me_Escola "

	'''<summary>
	''' Strongly-typed collection for the Me_Escola class.
	'''</summary>
    <Serializable()> _
	Public Class Me_EscolaCollection
        Inherits ActiveList(Of Me_Escola, Me_EscolaCollection)

		Public Sub New()
		End Sub

		''' <summary>
		''' Same in-place filter as the other collections, applied to Me_Escola items, with AND
		''' across conditions and only Equals comparisons evaluated.
		''' </summary>
		Public Function Filter() As Me_EscolaCollection
			' Iterating from Count - 1 down to 0 lets Remove run safely inside the loop; an empty
			' list skips the loop entirely.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As Me_Escola = Me(i)
				For Each Where As SubSonic.Where In Me.wheres
					Dim remove As Boolean = False
					' The condition's column name is looked up as a property name, with a
					' case-insensitive match.
					Dim p As System.Reflection.PropertyInfo = item.GetType.GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

					If (p.CanRead) Then
						Dim value As Object = p.GetValue(item, Nothing)
						Select Case Where.Comparison
							Case SubSonic.Comparison.Equals
								' Value and boxed type must both match, so a condition value must
								' carry the property's exact type to keep matching items.
								If Not Object.Equals(value, Where.ParameterValue) Then
									remove = True
								End If
						End Select
					End If

					If remove Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			' The same instance is returned, so the caller's original reference also sees the
			' removed items gone.
			Return Me
		End Function


	End Class

#End Region

End Namespace
