' Maps one database table of dish rows to an ActiveRecord entity and pairs it with a list type.
' The entity builds its column schema lazily, once, and registers it with a named data provider.
' Every typed property reads and writes column values through the names held in the Columns
' structure, while the typed column accessors reach the same schema by position. Nullable numeric
' and date columns are exposed as plain values, each with a companion HasValue flag. Shared Insert
' and Update build a fresh entity, copy every argument into it and save it under the current web
' or thread user name.
Option Strict Off

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports System.ComponentModel


Namespace LorroTix.DALSASE

    ''' <summary>
    ''' List of RefeicaoPrato entities; besides the loading inherited from ActiveList, it can prune
    ''' rows it already holds in memory through Filter.
    ''' </summary>
    <Serializable()> _
    Public Class RefeicaoPratoCollection
        Inherits ActiveList(Of RefeicaoPrato, RefeicaoPratoCollection)
        Public Sub New()

        End Sub


        ''' <summary>
        ''' Removes from this same list, in place, every entry that fails any Equals condition in
        ''' the inherited wheres collection, and returns the list itself so calls can be chained. No
        ''' query is sent to the database.
        ''' </summary>
        Public Function Filter() As RefeicaoPratoCollection
            ' Walks backwards so that removing the current entry never shifts the indexes of
            ' entries not yet visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim entry As RefeicaoPrato = Me(i)
                ' IsMatch is reset for each condition and becomes True only when the entry fails
                ' that condition, so a True value means the entry must be removed.
                For Each condition As Where In Me.wheres
                    Dim IsMatch As Boolean = False

                    ' The condition's column name has to match a public instance property of the
                    ' entity, ignoring case. For example, "descricaoprato" resolves to
                    ' DescricaoPrato.
                    Dim pi As System.Reflection.PropertyInfo = entry.GetType.GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        ' Values come through the property getters, so a NULL nullable integer
                        ' column compares as 0 and a NULL date column compares as the getter's
                        ' fixed default date, never as Nothing.
                        Dim val As Object = pi.GetValue(entry, Nothing)
                        Select Case condition.Comparison
                            Case Comparison.Equals
                                ' Object.Equals also compares the boxed types. A property value of
                                ' Integer 3 fails against a parameter of Long 3 or of the string
                                ' "3", and the entry is removed.
                                If Not Object.Equals(val, condition.ParameterValue) Then
                                    IsMatch = True
                                End If
                            ' Comparisons other than Equals leave the flag False, so they never
                            ' remove an entry.
                            Case Else

                        End Select
                    End If
                    If IsMatch Then
                        Me.Remove(entry)
                        ' One failed condition is enough to remove the entry, so the remaining
                        ' conditions are skipped.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function


    End Class
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the R_RefeicaoPratos table.
    ''' </summary>
    <Serializable()> _
    Partial Public Class RefeicaoPrato
        Inherits ActiveRecord(Of RefeicaoPrato)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Prepares the schema before anything else, because applying defaults needs the column
        ''' list. It then applies the defaults and marks the record as new, so a save inserts it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
			InitSetDefaults()
            MarkNew()
        End Sub


        ''' <summary>
        ''' With False, neither SetDefaults nor ForceDefaults runs and the columns keep their
        ''' uninitialised values. With True, the database defaults are forced in. In both cases the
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
		''' Single place where the parameterised-load constructors and the default constructor apply
		''' the base class defaults.
		''' </summary>
		Private sub InitSetDefaults()
				SetDefaults()	
		End Sub

        ''' <summary>
        ''' Fills the record from the row whose primary key equals keyID. The defaults are applied
        ''' first and are then overwritten by whatever the load finds.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
			InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Fills the record from a row chosen by an arbitrary column and value. The column name
        ''' should be one of the Columns constants.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
			InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this before touching column values. GetTableSchema makes
        ''' repeated calls cheap after the first.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
             GetTableSchema()
        End Sub
#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Lazy accessor. The first caller to find BaseSchema empty triggers the build, so shared
        ''' members such as CreateQuery and the typed column properties also work before any
        ''' instance exists.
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
        ''' Builds the schema only while IsSchemaInitialized is false. It then registers the schema
        ''' with the SubSonicProviderGallerex provider under the table name, so queries through that
        ''' provider can find it.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' Guard so that the schema object and the provider registration are created once per
            ' type rather than once per instance.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tblSchema As TableSchema.Table = New TableSchema.Table("R_RefeicaoPratos", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' Columns are added in a fixed order that the typed column properties below rely
                ' on, reading them by index 0 to 9. Reordering or inserting an Add call shifts
                ' those indexes.
                tblSchema.Columns = New TableSchema.TableColumnCollection()
                tblSchema.SchemaName = "dbo"
                'columns

                Dim colvarPkRefeicaoPrato As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarPkRefeicaoPrato.ColumnName = "PK_RefeicaoPrato"
                colvarPkRefeicaoPrato.DataType = DbType.Int32
                colvarPkRefeicaoPrato.MaxLength = 0
                ' AutoIncrement marks the key as generated by the database on insert, which is why
                ' Insert never sets Pk_RefeicaoPrato.
                colvarPkRefeicaoPrato.AutoIncrement = True
                colvarPkRefeicaoPrato.IsNullable = False
                colvarPkRefeicaoPrato.IsPrimaryKey = True
                colvarPkRefeicaoPrato.IsForeignKey = False
                colvarPkRefeicaoPrato.IsReadOnly = False
                tblSchema.Columns.Add(colvarPkRefeicaoPrato)

                Dim colvarFkRefeicaoDia As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarFkRefeicaoDia.ColumnName = "FK_RefeicaoDia"
                colvarFkRefeicaoDia.DataType = DbType.Int32
                colvarFkRefeicaoDia.MaxLength = 0
                colvarFkRefeicaoDia.AutoIncrement = False
                ' Every column except the key is nullable. The matching properties therefore pair
                ' a plain value with a HasValue flag instead of exposing Nullable types.
                colvarFkRefeicaoDia.IsNullable = True
                colvarFkRefeicaoDia.IsPrimaryKey = False
                colvarFkRefeicaoDia.IsForeignKey = False
                colvarFkRefeicaoDia.IsReadOnly = False
                tblSchema.Columns.Add(colvarFkRefeicaoDia)

                Dim colvarFkTipoEmentaTipoPrato As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarFkTipoEmentaTipoPrato.ColumnName = "FK_TipoEmentaTipoPrato"
                colvarFkTipoEmentaTipoPrato.DataType = DbType.Int32
                colvarFkTipoEmentaTipoPrato.MaxLength = 0
                colvarFkTipoEmentaTipoPrato.AutoIncrement = False
                colvarFkTipoEmentaTipoPrato.IsNullable = True
                colvarFkTipoEmentaTipoPrato.IsPrimaryKey = False
                colvarFkTipoEmentaTipoPrato.IsForeignKey = False
                colvarFkTipoEmentaTipoPrato.IsReadOnly = False
                tblSchema.Columns.Add(colvarFkTipoEmentaTipoPrato)

                Dim colvarFkTipoPrato As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarFkTipoPrato.ColumnName = "FK_TipoPrato"
                colvarFkTipoPrato.DataType = DbType.Int32
                colvarFkTipoPrato.MaxLength = 0
                colvarFkTipoPrato.AutoIncrement = False
                colvarFkTipoPrato.IsNullable = True
                colvarFkTipoPrato.IsPrimaryKey = False
                colvarFkTipoPrato.IsForeignKey = False
                colvarFkTipoPrato.IsReadOnly = False
                tblSchema.Columns.Add(colvarFkTipoPrato)

                Dim colvarDescricaoPrato As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDescricaoPrato.ColumnName = "DescricaoPrato"
                ' AnsiString with MaxLength 255 describes a non-Unicode text column of at most 255
                ' characters for this description.
                colvarDescricaoPrato.DataType = DbType.AnsiString
                colvarDescricaoPrato.MaxLength = 255
                colvarDescricaoPrato.AutoIncrement = False
                colvarDescricaoPrato.IsNullable = True
                colvarDescricaoPrato.IsPrimaryKey = False
                colvarDescricaoPrato.IsForeignKey = False
                colvarDescricaoPrato.IsReadOnly = False
                tblSchema.Columns.Add(colvarDescricaoPrato)

                Dim colvarCustoTotal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCustoTotal.ColumnName = "CustoTotal"
                ' Stored as a double-precision number, so money-like totals here are subject to
                ' binary floating-point rounding.
                colvarCustoTotal.DataType = DbType.Double
                colvarCustoTotal.MaxLength = 0
                colvarCustoTotal.AutoIncrement = False
                colvarCustoTotal.IsNullable = True
                colvarCustoTotal.IsPrimaryKey = False
                colvarCustoTotal.IsForeignKey = False
                colvarCustoTotal.IsReadOnly = False
                tblSchema.Columns.Add(colvarCustoTotal)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarModifiedBy)

                ' BaseSchema is assigned before the provider registration, so Schema returns this
                ' object from now on.
                BaseSchema = tblSchema
                ' Registration is keyed by the table name "R_RefeicaoPratos", the same name given
                ' to the TableSchema.Table above.
                DataService.Providers("SubSonicProviderGallerex").AddSchema("R_RefeicaoPratos", tblSchema)
            End If
        End Sub
#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Returns a query bound to this table. Going through Schema guarantees that the table
        ''' definition is built first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"
        <XmlAttribute("Pk_RefeicaoPrato")> _
        Public Property Pk_RefeicaoPrato() As Integer
            Get
                ' The key column is not nullable, so it is read directly as Integer without a
                ' HasValue companion.
                Return GetColumnValue(Of Integer)(Columns.Pk_RefeicaoPrato)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_RefeicaoPrato, value)
            End Set
        End Property

        <XmlAttribute("Fk_RefeicaoDia")> _
        Public Property Fk_RefeicaoDia() As Integer
            Get
                ' NULL is reported as 0, so a caller cannot tell NULL from a stored 0 here.
                ' Fk_RefeicaoDiaHasValue makes that distinction.
                Dim tmpval As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_RefeicaoDia)
                If Not tmpval.HasValue Then
                    Return 0
                Else
                    Return tmpval.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' The setter always writes the Integer it receives. Assigning 0 stores 0, not
                ' NULL, so clearing the column has to go through the HasValue property.
                SetColumnValue(Columns.Fk_RefeicaoDia, value)
            End Set
        End Property

		''' <summary>
		''' Excluded from XML so that serialisation carries only the value attribute and not this
		''' derived flag.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_RefeicaoDiaHasValue() As Boolean
			Get
             If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RefeicaoDia).HasValue Then
                   Return True
               Else
                   Return False
               End If
            End Get
			Set(ByVal value As Boolean)
					Dim tmpval As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_RefeicaoDia)
					' False clears the column to NULL. True writes 0 only when the column is
					' currently NULL, so setting True on a stored value of 7 leaves the 7
					' unchanged.
					If Not value Then
						SetColumnValue(Columns.Fk_RefeicaoDia, Nothing)
					ElseIf value and Not tmpval.HasValue  Then		
						SetColumnValue(Columns.Fk_RefeicaoDia, 0)
					End If
			End Set
		End Property

        <XmlAttribute("Fk_TipoEmentaTipoPrato")> _
        Public Property Fk_TipoEmentaTipoPrato() As Integer
            Get
                ' Same NULL-as-0 reading as Fk_RefeicaoDia; check Fk_TipoEmentaTipoPratoHasValue
                ' to detect NULL.
                Dim tmpval As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoEmentaTipoPrato)
                If Not tmpval.HasValue Then
                    Return 0
                Else
                    Return tmpval.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_TipoEmentaTipoPrato, value)
            End Set
        End Property

		<XmlIgnore()> _
		Public Property Fk_TipoEmentaTipoPratoHasValue() As Boolean
			Get
             If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TipoEmentaTipoPrato).HasValue Then
                   Return True
               Else
                   Return False
               End If
            End Get
			Set(ByVal value As Boolean)
					Dim tmpval As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoEmentaTipoPrato)
					' Same three cases as the other HasValue setters: False writes NULL, True on
					' NULL writes 0, and True on an existing value does nothing.
					If Not value Then
						SetColumnValue(Columns.Fk_TipoEmentaTipoPrato, Nothing)
					ElseIf value and Not tmpval.HasValue  Then		
						SetColumnValue(Columns.Fk_TipoEmentaTipoPrato, 0)
					End If
			End Set
		End Property

        <XmlAttribute("Fk_TipoPrato")> _
        Public Property Fk_TipoPrato() As Integer
            Get
                ' NULL reads as 0; Fk_TipoPratoHasValue distinguishes it.
                Dim tmpval As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoPrato)
                If Not tmpval.HasValue Then
                    Return 0
                Else
                    Return tmpval.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_TipoPrato, value)
            End Set
        End Property

		<XmlIgnore()> _
		Public Property Fk_TipoPratoHasValue() As Boolean
			Get
             If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TipoPrato).HasValue Then
                   Return True
               Else
                   Return False
               End If
            End Get
			Set(ByVal value As Boolean)
					Dim tmpval As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoPrato)
					If Not value Then
						SetColumnValue(Columns.Fk_TipoPrato, Nothing)
					ElseIf value and Not tmpval.HasValue  Then		
						SetColumnValue(Columns.Fk_TipoPrato, 0)
					End If
			End Set
		End Property

        <XmlAttribute("DescricaoPrato")> _
        Public Property DescricaoPrato() As String
            Get
                ' Text columns are returned as String without substitution, so a NULL column comes
                ' back as whatever GetColumnValue yields for NULL rather than being replaced with
                ' an empty value.
                Return GetColumnValue(Of String)(Columns.DescricaoPrato)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DescricaoPrato, value)
            End Set
        End Property

        <XmlAttribute("CustoTotal")> _
        Public Property CustoTotal() As Double
            Get
                ' NULL reads as 0, so 0.0 is ambiguous here. CustoTotalHasValue separates a
                ' missing total from a zero total.
                Dim tmpval As Double? = GetColumnValue(Of Double?)(Columns.CustoTotal)
                If Not tmpval.HasValue Then
                    Return 0
                Else
                    Return tmpval.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.CustoTotal, value)
            End Set
        End Property

		<XmlIgnore()> _
		Public Property CustoTotalHasValue() As Boolean
			Get
             If GetColumnValue(Of System.Nullable(Of Double))(Columns.CustoTotal).HasValue Then
                   Return True
               Else
                   Return False
               End If
            End Get
			Set(ByVal value As Boolean)
					Dim tmpval As Double? = GetColumnValue(Of Double?)(Columns.CustoTotal)
					' Clearing writes NULL. Setting True on a NULL total seeds it with 0, and
					' setting True on an existing total such as 12.5 keeps 12.5.
					If Not value Then
						SetColumnValue(Columns.CustoTotal, Nothing)
					ElseIf value and Not tmpval.HasValue Then
						SetColumnValue(Columns.CustoTotal, 0)		
					End If
			End Set
		End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A NULL date is reported as a fixed default DateTime built here rather than as
                ' DateTime.MinValue. Code that compares dates should check CreatedOnHasValue
                ' first.
                Dim tmpval As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not tmpval.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return tmpval.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
             If GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.CreatedOn).HasValue Then
                   Return True
               Else
                   Return False
               End If
            End Get
			Set(ByVal value As Boolean)
					Dim tmpval As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
					' Setting True on a NULL date seeds the column with the same fixed default
					' DateTime that the getter returns for NULL, so the read value does not change
					' but HasValue becomes True.
					If Not value Then
						SetColumnValue(Columns.CreatedOn, Nothing)
					ElseIf value and Not tmpval.HasValue Then
						SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))		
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
                ' Same NULL handling as CreatedOn; use ModifiedOnHasValue to detect a missing
                ' value.
                Dim tmpval As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not tmpval.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return tmpval.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
             If GetColumnValue(Of System.Nullable(Of System.DateTime))(Columns.ModifiedOn).HasValue Then
                   Return True
               Else
                   Return False
               End If
            End Get
			Set(ByVal value As Boolean)
					Dim tmpval As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
					' Same rules as CreatedOnHasValue's setter, applied to the ModifiedOn column.
					If Not value Then
						SetColumnValue(Columns.ModifiedOn, Nothing)
					ElseIf value and Not tmpval.HasValue Then
						SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))		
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

#Region "Shared Methods"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_RefeicaoDia As Integer, ByVal varFk_TipoEmentaTipoPrato As Integer, ByVal varFk_TipoPrato As Integer, ByVal varDescricaoPrato As String, ByVal varCustoTotal As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' The parameterless constructor applies the defaults and marks the record new, so Save
            ' inserts a row. The key is left for the database to generate.
            Dim item As New RefeicaoPrato()
            ' Each argument goes through its typed setter, so the nullable integer, double and
            ' date columns are stored as given. An argument of 0 becomes 0 and never NULL.
            item.Fk_RefeicaoDia = varFk_RefeicaoDia
            item.Fk_TipoEmentaTipoPrato = varFk_TipoEmentaTipoPrato
            item.Fk_TipoPrato = varFk_TipoPrato
            item.DescricaoPrato = varDescricaoPrato
            item.CustoTotal = varCustoTotal
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            ' The name passed to Save is the signed-in web user when a request context exists,
            ' otherwise the identity on the current thread. Both paths read Identity.Name, so a
            ' principal with no identity cannot be used here.
            If Web.HttpContext.Current IsNot Nothing Then
                item.Save(Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_RefeicaoPrato As Integer, ByVal varFk_RefeicaoDia As Integer, ByVal varFk_TipoEmentaTipoPrato As Integer, ByVal varFk_TipoPrato As Integer, ByVal varDescricaoPrato As String, ByVal varCustoTotal As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' Builds a detached entity instead of loading the row, so no read happens before the
            ' write and every column is overwritten with the arguments.
            Dim item As New RefeicaoPrato()
            ' The key argument selects the row that the save will target.
            item.Pk_RefeicaoPrato = varPk_RefeicaoPrato
            item.Fk_RefeicaoDia = varFk_RefeicaoDia
            item.Fk_TipoEmentaTipoPrato = varFk_TipoEmentaTipoPrato
            item.Fk_TipoPrato = varFk_TipoPrato
            item.DescricaoPrato = varDescricaoPrato
            item.CustoTotal = varCustoTotal
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            ' Clearing the new flag after construction makes Save treat the entity as an existing
            ' row rather than inserting it.
            item.IsNew = False
            If Web.HttpContext.Current IsNot Nothing Then
                item.Save(Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Typed Columns"
        ''' <summary>
        ''' Returns the column by position 0. This relies on the Add order in GetTableSchema, where
        ''' index 0 is PK_RefeicaoPrato.
        ''' </summary>
        Public Shared ReadOnly Property Pk_RefeicaoPratoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_RefeicaoDiaColumn() As TableSchema.TableColumn
            Get
                ' Index 1 must stay FK_RefeicaoDia in GetTableSchema for this accessor to return
                ' the right column.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TipoEmentaTipoPratoColumn() As TableSchema.TableColumn
            Get
                ' Index 2 corresponds to FK_TipoEmentaTipoPrato in the schema's Add order.
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TipoPratoColumn() As TableSchema.TableColumn
            Get
                ' Index 3 corresponds to FK_TipoPrato.
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoPratoColumn() As TableSchema.TableColumn
            Get
                ' Index 4 corresponds to DescricaoPrato.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CustoTotalColumn() As TableSchema.TableColumn
            Get
                ' Index 5 corresponds to CustoTotal.
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 6 corresponds to CreatedOn.
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                ' Index 7 corresponds to CreatedBy.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 8 corresponds to ModifiedOn.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 9 corresponds to ModifiedBy, the last column added.
                Return Schema.Columns(9)
            End Get
        End Property
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the exact database column names used by every property's GetColumnValue and
        ''' SetColumnValue call. A field's name can differ in case from its value, for example
        ''' Pk_RefeicaoPrato holds "PK_RefeicaoPrato".
        ''' </summary>
        Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, so this field exists
        ''' only to make the structure valid. The shared names do not depend on it.
        ''' </summary>
        Dim x As Integer
            ''' <summary>
            ''' Shared and not ReadOnly, so assigning any of these fields at run time changes the
            ''' column that every property reads and writes.
            ''' </summary>
            Public Shared Pk_RefeicaoPrato As String = "PK_RefeicaoPrato"
            Public Shared Fk_RefeicaoDia As String = "FK_RefeicaoDia"
            Public Shared Fk_TipoEmentaTipoPrato As String = "FK_TipoEmentaTipoPrato"
            Public Shared Fk_TipoPrato As String = "FK_TipoPrato"
            Public Shared DescricaoPrato As String = "DescricaoPrato"
            Public Shared CustoTotal As String = "CustoTotal"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region
    End Class
End Namespace
