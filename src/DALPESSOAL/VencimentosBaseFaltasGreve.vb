' Maps the VencimentosBaseFaltasGreve table in the dbo schema to a record class and a list class.
' The record builds its table schema once, on first construction or first use of Schema, and
' registers it with the SubSonicProviderInovarPessoal provider. Every property, typed column
' accessor and query then relies on that shared schema. Nullable columns are read as plain values,
' with 0 or a fixed placeholder date standing for null, and a companion HasValue property tells
' null apart and can set or clear it. Shared Insert and Update build a record from arguments and
' save it under the current web or thread user's name, while the list's Filter trims loaded
' records in memory.
Imports System.Reflection
Imports System.ComponentModel
Imports System.Web
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
#Region "VencimentosBaseFaltasGreveCollection"
''' <summary>
''' Collection Class
''' </summary>
<Serializable()> _
Public Class VencimentosBaseFaltasGreveCollection
    Inherits ActiveList(Of VencimentosBaseFaltasGreve, VencimentosBaseFaltasGreveCollection)

    ''' <summary>
    ''' Removes, in place, every item that fails an Equals condition in wheres and returns the same
    ''' list; conditions with any other comparison never remove anything. Example: items with
    ''' Fk_Vencimento 1, 2, 1 and one condition Fk_Vencimento = 1 leave the two items holding 1.
    ''' </summary>
    Public Function Filter() As VencimentosBaseFaltasGreveCollection
        ' Walks from the end so that removing the current item does not shift the items still to
        ' be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosBaseFaltasGreve = Me(i)
            For Each w As SubSonic.Where In wheres
                ' found means a mismatch was found, and a mismatch removes the item.
                Dim found As Boolean = False
                ' The where's column name is looked up as a property name of the item, ignoring
                ' case, so it must match the property name apart from case.
                Dim prop As PropertyInfo = item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals also compares types, so a boxed Long 1 does not equal
                            ' an Integer property holding 1, and the parameter value must have the
                            ' property's type. A condition on Fk_Vencimento with value Nothing
                            ' removes every item, since the getter returns 0 for a null column.
                            If Not Object.Equals(val, w.ParameterValue) Then
                                found = True
                            End If
                    End Select
                End If
                If (found) Then
                    Me.Remove(item)
                    ' Stops checking further conditions once the item is gone.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class
#End Region

#Region "VencimentosBaseFaltasGreve Class"
''' <summary>
'''Esta classe reflete e mapeia a tabela VencimentosBaseFaltasGreve.
''' </summary>
<Serializable()> _
Public Class VencimentosBaseFaltasGreve
    Inherits ActiveRecord(Of VencimentosBaseFaltasGreve)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record with the values SetDefaults assigns; MarkNew makes the next Save
    ''' insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

	''' <summary>
	''' Skips SetDefaults: with useDatabaseDefaults True the defaults come from ForceDefaults,
	''' otherwise the record starts without them. Either way it is marked new.
	''' </summary>
	Public Sub New(useDatabaseDefaults As Boolean)
		SetSQLProps()
		If useDatabaseDefaults Then
			ForceDefaults()
		End If
		MarkNew
	End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key equals keyID; defaults are applied first, so loaded values
    ''' replace them.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching columnName against columnValue instead of the key.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called first in every constructor so the shared schema exists before any column value is
    ''' read or set.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema Accessor"
	''' <summary>
	''' Builds the schema on demand so shared members such as CreateQuery and the typed column
	''' accessors work before any record is constructed.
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
		' This guard keeps the schema from being built and registered more than once.
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim tbl As TableSchema.Table = New TableSchema.Table("VencimentosBaseFaltasGreve", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
			tbl.Columns = New TableSchema.TableColumnCollection()
			tbl.SchemaName = "dbo"
			'columns

			Dim colvarPk_VencimentoBaseFaltaGreve As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
			colvarPk_VencimentoBaseFaltaGreve.ColumnName = "PK_VencimentoBaseFaltaGreve"
			colvarPk_VencimentoBaseFaltaGreve.DataType = DbType.Int32
			colvarPk_VencimentoBaseFaltaGreve.MaxLength = 0
			' The key is generated by the database, so Insert never sets it and Update must supply
			' it.
			colvarPk_VencimentoBaseFaltaGreve.AutoIncrement = True
			colvarPk_VencimentoBaseFaltaGreve.IsNullable = False
			colvarPk_VencimentoBaseFaltaGreve.IsPrimaryKey = True
			colvarPk_VencimentoBaseFaltaGreve.IsForeignKey = False
			colvarPk_VencimentoBaseFaltaGreve.IsReadOnly = False
			' Columns are added in this order, and the typed column accessors below read them by
			' position 0 to 7, so reordering these blocks changes what those accessors return.
			tbl.Columns.Add(colvarPk_VencimentoBaseFaltaGreve)

			Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
			colvarFk_Vencimento.ColumnName = "FK_Vencimento"
			colvarFk_Vencimento.DataType = DbType.Int32
			colvarFk_Vencimento.MaxLength = 0
			colvarFk_Vencimento.AutoIncrement = False
			colvarFk_Vencimento.IsNullable = True
			colvarFk_Vencimento.IsPrimaryKey = False
			' Declared with IsForeignKey False, so the schema records no relation for this column.
			colvarFk_Vencimento.IsForeignKey = False
			colvarFk_Vencimento.IsReadOnly = False
			tbl.Columns.Add(colvarFk_Vencimento)

			Dim colvarFk_FaltaFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
			colvarFk_FaltaFuncionario.ColumnName = "FK_FaltaFuncionario"
			colvarFk_FaltaFuncionario.DataType = DbType.Int32
			colvarFk_FaltaFuncionario.MaxLength = 0
			colvarFk_FaltaFuncionario.AutoIncrement = False
			colvarFk_FaltaFuncionario.IsNullable = True
			colvarFk_FaltaFuncionario.IsPrimaryKey = False
			colvarFk_FaltaFuncionario.IsForeignKey = False
			colvarFk_FaltaFuncionario.IsReadOnly = False
			tbl.Columns.Add(colvarFk_FaltaFuncionario)

			Dim colvarTemposHoras As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
			colvarTemposHoras.ColumnName = "TemposHoras"
			colvarTemposHoras.DataType = DbType.Double
			colvarTemposHoras.MaxLength = 0
			colvarTemposHoras.AutoIncrement = False
			colvarTemposHoras.IsNullable = True
			colvarTemposHoras.IsPrimaryKey = False
			colvarTemposHoras.IsForeignKey = False
			colvarTemposHoras.IsReadOnly = False
			tbl.Columns.Add(colvarTemposHoras)

			Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
			colvarCreatedOn.ColumnName = "CreatedOn"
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
			colvarCreatedBy.DataType = DbType.AnsiString
			' The two string columns are ANSI, limited to 255 characters.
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

			BaseSchema = tbl
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("VencimentosBaseFaltasGreve", tbl)
		End If
	End Sub

#End Region

#Region "Query Accessor"
	''' <summary>
	''' Goes through Schema so the table is built before the query is created.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region

#Region "Columns Struct"
	Public Structure Columns
		''' <summary>
		''' A Visual Basic structure needs at least one instance field, and x serves that; the
		''' shared strings are the column names every accessor passes to GetColumnValue and
		''' SetColumnValue.
		''' </summary>
		Public x As Integer
		Public Shared Pk_VencimentoBaseFaltaGreve As String = "PK_VencimentoBaseFaltaGreve"
		Public Shared Fk_Vencimento As String = "FK_Vencimento"
		Public Shared Fk_FaltaFuncionario As String = "FK_FaltaFuncionario"
		Public Shared TemposHoras As String = "TemposHoras"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
	End Structure

#End Region

#Region "Properties"

	<XmlAttribute("Pk_VencimentoBaseFaltaGreve")>
	Public Property Pk_VencimentoBaseFaltaGreve As Integer
		Get
			' The key column is not nullable, so it is read as a plain Integer and has no HasValue
			' companion.
			Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoBaseFaltaGreve)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Pk_VencimentoBaseFaltaGreve, value)
		End Set
	End Property

	<XmlAttribute("Fk_Vencimento")>
	Public Property Fk_Vencimento As Integer
		Get
			' A null column reads as 0, the same as a stored 0; Fk_VencimentoHasValue tells them
			' apart.
			Dim temp As Nullable(Of Integer) = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
			If Not temp.HasValue Then
				Return 0
			Else
				Return temp.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Vencimento, value)
		End Set
	End Property

	''' <summary>
	''' Reports whether the column is non-null. Setting False stores null; setting True stores 0
	''' only when the column is null, so a stored 7 stays 7. XmlIgnore keeps these flags out of XML
	''' output.
	''' </summary>
	<XmlIgnore()>
	Public Property Fk_VencimentoHasValue As Boolean
		Get
			Dim temp As Nullable(Of Integer) = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
			If Not temp.HasValue Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal value As Boolean)
			Dim temp As Nullable(Of Integer) = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
			If Not value Then
				SetColumnValue(Columns.Fk_Vencimento, Nothing)
			ElseIf value = True And Not temp.HasValue Then
				SetColumnValue(Columns.Fk_Vencimento, 0)
			End If
		End Set
	End Property

	<XmlAttribute("Fk_FaltaFuncionario")>
	Public Property Fk_FaltaFuncionario As Integer
		Get
			Dim temp As Nullable(Of Integer) = GetColumnValue(Of Integer?)(Columns.Fk_FaltaFuncionario)
			If Not temp.HasValue Then
				Return 0
			Else
				Return temp.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_FaltaFuncionario, value)
		End Set
	End Property

	''' <summary>
	''' Same rules as Fk_VencimentoHasValue, applied to Fk_FaltaFuncionario.
	''' </summary>
	<XmlIgnore()>
	Public Property Fk_FaltaFuncionarioHasValue As Boolean
		Get
			Dim temp As Nullable(Of Integer) = GetColumnValue(Of Integer?)(Columns.Fk_FaltaFuncionario)
			If Not temp.HasValue Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal value As Boolean)
			Dim temp As Nullable(Of Integer) = GetColumnValue(Of Integer?)(Columns.Fk_FaltaFuncionario)
			If Not value Then
				SetColumnValue(Columns.Fk_FaltaFuncionario, Nothing)
			ElseIf value = True And Not temp.HasValue Then
				SetColumnValue(Columns.Fk_FaltaFuncionario, 0)
			End If
		End Set
	End Property

	<XmlAttribute("TemposHoras")>
	Public Property TemposHoras As Double
		Get
			Dim temp As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.TemposHoras)
			If Not temp.HasValue Then
				Return 0
			Else
				Return temp.Value
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.TemposHoras, value)
		End Set
	End Property

	''' <summary>
	''' Example: with TemposHoras null, TemposHoras reads 0 and this reads False; setting this True
	''' stores 0 and it then reads True.
	''' </summary>
	<XmlIgnore()>
	Public Property TemposHorasHasValue As Boolean
		Get
			Dim temp As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.TemposHoras)
			If Not temp.HasValue Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal value As Boolean)
			Dim temp As Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.TemposHoras)
			If Not value Then
				SetColumnValue(Columns.TemposHoras, Nothing)
			ElseIf value = True And Not temp.HasValue Then
				SetColumnValue(Columns.TemposHoras, 0)
			End If
		End Set
	End Property

	<XmlAttribute("CreatedOn")>
	Public Property CreatedOn As DateTime
		Get
			Dim temp As Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
			If Not temp.HasValue Then
				' A null column reads as the same placeholder date that CreatedOnHasValue stores
				' when set True.
				Return New DateTime(1900, 1, 1)
			Else
				Return temp.Value
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property

	<XmlIgnore()>
	Public Property CreatedOnHasValue As Boolean
		Get
			Dim temp As Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
			If Not temp.HasValue Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal value As Boolean)
			Dim temp As Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
			If Not value Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			ElseIf value = True And Not temp.HasValue Then
				' Writes the placeholder the getter already returns for null, so the visible
				' CreatedOn does not change, only its null state.
				SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property

	<XmlAttribute("CreatedBy")>
	Public Property CreatedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property

	<XmlAttribute("ModifiedOn")>
	Public Property ModifiedOn As DateTime
		Get
			Dim temp As Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
			If Not temp.HasValue Then
				Return New DateTime(1900, 1, 1)
			Else
				Return temp.Value
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property

	<XmlIgnore()>
	Public Property ModifiedOnHasValue As Boolean
		Get
			Dim temp As Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
			If Not temp.HasValue Then
				Return False
			Else
				Return True
			End If
		End Get
		Set(ByVal value As Boolean)
			Dim temp As Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
			If Not value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			ElseIf value = True And Not temp.HasValue Then
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property

	<XmlAttribute("ModifiedBy")>
	Public Property ModifiedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.ModifiedBy, value)
		End Set
	End Property

#End Region


	''' <summary>
	''' Builds a new record and inserts it, leaving the key for the database to generate. Because
	''' every argument is non-nullable, no column can be written as null this way.
	''' </summary>
	Public Shared Sub Insert(varFk_Vencimento As Integer, varFk_FaltaFuncionario As Integer, varTemposHoras As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
		Dim item As New VencimentosBaseFaltasGreve

		item.Fk_Vencimento = varFk_Vencimento
		item.Fk_FaltaFuncionario = varFk_FaltaFuncionario
		item.TemposHoras = varTemposHoras
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy

		' Inside a web request the saving user comes from the request's identity; otherwise it
		' comes from the current thread's principal.
		If HttpContext.Current IsNot Nothing Then
			item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub


	''' <summary>
	''' Overwrites every column of the row with the given key without loading it first, so a column
	''' not meant to change must be passed its current value.
	''' </summary>
	Public Shared Sub Update(varPk_VencimentoBaseFaltaGreve As Integer, varFk_Vencimento As Integer, varFk_FaltaFuncionario As Integer, varTemposHoras As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
		Dim item As New VencimentosBaseFaltasGreve

		item.Pk_VencimentoBaseFaltaGreve = varPk_VencimentoBaseFaltaGreve
		item.Fk_Vencimento = varFk_Vencimento
		item.Fk_FaltaFuncionario = varFk_FaltaFuncionario
		item.TemposHoras = varTemposHoras
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy

		' The parameterless constructor marks the record new; clearing IsNew makes Save update the
		' row matching Pk_VencimentoBaseFaltaGreve instead of inserting.
		item.IsNew = False

		If HttpContext.Current IsNot Nothing Then
			item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub

#Region "Typed Columns"
	''' <summary>
	''' Each accessor returns the schema column at a fixed position matching the Add order in
	''' GetTableSchema.
	''' </summary>
	Public Shared ReadOnly Property Pk_VencimentoBaseFaltaGreveColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	Public Shared ReadOnly Property Fk_FaltaFuncionarioColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	Public Shared ReadOnly Property TemposHorasColumn() As TableSchema.TableColumn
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
#End Region

End Class
#End Region

End Namespace
