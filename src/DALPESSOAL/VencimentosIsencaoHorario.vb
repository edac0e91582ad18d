' Maps one database table to a SubSonic ActiveRecord class and a matching list type. The column
' schema is built once, on first use, by a shared routine that every constructor and the Schema
' property reach, and it is then registered with the data provider. Both the positional column
' accessors and the Columns name constants depend on that build. Typed properties read and write
' column values through the base class, turning database nulls into 0 or a fixed fallback date,
' and expose a HasValue flag to tell the two apart. Shared Insert and Update helpers fill a fresh
' record and save it under the current web or thread user name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
'''<summary>
''' Strongly-typed collection for the VencimentosIsencaoHorario class.
'''</summary>
<Serializable()> _
Public Class VencimentosIsencaoHorarioCollection
    Inherits ActiveList(Of VencimentosIsencaoHorario, VencimentosIsencaoHorarioCollection)
	''' <summary>
	''' Removes items in place rather than copying, testing each item against every condition in the
	''' list's where clauses. Only Equals conditions can drop an item; any other comparison keeps
	''' it. Example: a where on column "PK_VencimentoIsencaoHorario" equal to 5 keeps only items
	''' whose Pk_VencimentoIsencaoHorario property is 5, because the property lookup ignores case.
	''' </summary>
	Public Function Filter() As VencimentosIsencaoHorarioCollection
        ' Walks from the last index down, so removing the current item does not shift the
        ' positions still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosIsencaoHorario = Me(i)
            For Each wt As Where In Me.wheres
                Dim found As Boolean = False
                ' The where's column name must match a public instance property, ignoring case. If
                ' none does, propInfo is Nothing and the CanRead check below raises a
                ' NullReferenceException.
                Dim propInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(wt.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                    Dim val As Object = propInfo.GetValue(item, Nothing)
                    Select Case wt.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares boxed values, so the parameter must have the
                            ' property's type. An Integer property compared with a Long 5 counts
                            ' as a mismatch, and the item is removed.
                            If Not Object.Equals(val, wt.ParameterValue) Then
                                found = True
                            End If
                    End Select
                End If
                ' One failed condition is enough: the item is removed and its remaining conditions
                ' are skipped.
                If found Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' Returns the same, now reduced, list so calls can be chained.
        Return Me
    End Function
End Class

''' <summary>
''' This is an ActiveRecord class which wraps the VencimentosIsencaoHorario table.
''' </summary>
<Serializable()> _
Public Class VencimentosIsencaoHorario
    Inherits ActiveRecord(Of VencimentosIsencaoHorario)
    ''' <summary>
    ''' Creates an unsaved record. The schema is ensured before any defaults are applied, and
    ''' MarkNew makes a later Save insert rather than update.
    ''' </summary>
    Sub New()
       SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults. Database defaults
    ''' are forced only when useDatabaseDefaults is True, so with False the record starts with no
    ''' defaults applied.
    ''' </summary>
    Sub New(ByVal useDatabaseDefaults As Boolean)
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
    ''' Applies defaults first, then LoadByKey replaces them with the stored row matching the
    ''' primary key value.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
     InitSetDefaults()
     LoadByKey(keyID)
   End Sub
   
	''' <summary>
	''' Loads by the given column name and value instead of by the key, after the same schema and
	''' default setup.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Shared, so that both the instance constructors and the shared Schema property can trigger
    ''' the one-time schema build.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    
#Region "Schema and Query Accessor"
	''' <summary>
	''' Builds the schema lazily if no constructor has run yet, so shared callers such as
	''' CreateQuery and the column accessors work before any instance exists.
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
        ' Guards the build so the column list is created and registered only once; later calls
        ' change nothing.
        If Not IsSchemaInitialized Then
        'Schema declaration
        Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosIsencaoHorario", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        'columns
        
        Dim colvarPkVencimentoIsencaoHorario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarPkVencimentoIsencaoHorario.ColumnName = "PK_VencimentoIsencaoHorario"
        colvarPkVencimentoIsencaoHorario.DataType = DbType.Int32
        colvarPkVencimentoIsencaoHorario.MaxLength = 0
        ' The key is generated by the database, which is why Insert never sets
        ' Pk_VencimentoIsencaoHorario.
        colvarPkVencimentoIsencaoHorario.AutoIncrement = true
        colvarPkVencimentoIsencaoHorario.IsNullable = false
        colvarPkVencimentoIsencaoHorario.IsPrimaryKey = true
        colvarPkVencimentoIsencaoHorario.IsForeignKey = false
        colvarPkVencimentoIsencaoHorario.IsReadOnly = false
        ' Columns are added in a fixed order. The positional accessors such as Fk_VencimentoColumn
        ' read Schema.Columns(0) through (9) by this order, so inserting or reordering a column
        ' here shifts all of them.
        schema.Columns.Add(colvarPkVencimentoIsencaoHorario)
        
        Dim colvarFkVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFkVencimento.ColumnName = "FK_Vencimento"
        colvarFkVencimento.DataType = DbType.Int32
        colvarFkVencimento.MaxLength = 0
        colvarFkVencimento.AutoIncrement = false
        colvarFkVencimento.IsNullable = true
        colvarFkVencimento.IsPrimaryKey = false
        colvarFkVencimento.IsForeignKey = false
        colvarFkVencimento.IsReadOnly = false
        schema.Columns.Add(colvarFkVencimento)
        
        Dim colvarValorFixo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarValorFixo.ColumnName = "ValorFixo"
        colvarValorFixo.DataType = DbType.Double
        colvarValorFixo.MaxLength = 0
        colvarValorFixo.AutoIncrement = false
        colvarValorFixo.IsNullable = true
        colvarValorFixo.IsPrimaryKey = false
        colvarValorFixo.IsForeignKey = false
        colvarValorFixo.IsReadOnly = false
        schema.Columns.Add(colvarValorFixo)
        
        Dim colvarValorFixoR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarValorFixoR.ColumnName = "ValorFixoR"
        colvarValorFixoR.DataType = DbType.Double
        colvarValorFixoR.MaxLength = 0
        colvarValorFixoR.AutoIncrement = false
        colvarValorFixoR.IsNullable = true
        colvarValorFixoR.IsPrimaryKey = false
        colvarValorFixoR.IsForeignKey = false
        colvarValorFixoR.IsReadOnly = false
        schema.Columns.Add(colvarValorFixoR)
        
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
        
        Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarCreatedBy.ColumnName = "CreatedBy"
        colvarCreatedBy.DataType = DbType.AnsiString
        ' A 250-character limit applies to this AnsiString column, and ModifiedBy and DeletedBy
        ' use the same limit.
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
        
        ' Assigned only after every column is added, so BaseSchema is never set to a partly built
        ' table.
        BaseSchema = schema
        ' Registers the finished schema with the provider under the table name, so the provider
        ' can resolve it for queries on this table.
        DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosIsencaoHorario",schema)
        End If
    End Sub
    
    ''' <summary>
    ''' Reading Schema here ensures the schema exists before the query is built over it.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    
#End Region

#Region "Props"
	<XmlAttribute("Pk_VencimentoIsencaoHorario")> _
    Public Property Pk_VencimentoIsencaoHorario() As Integer
Get
		' Read as a plain Integer because the key column is declared not nullable.
		Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoIsencaoHorario)
		End Get
Set
		SetColumnValue(Columns.Pk_VencimentoIsencaoHorario, value)
End Set
End Property
	<XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento() As Integer
Get
		' A database null comes back as an empty Integer?. Returning Nothing from an Integer
		' property yields 0, so a null foreign key and a stored 0 look the same here;
		' Fk_VencimentoHasValue tells them apart.
		Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
		If Not columnValue.HasValue Then
			Return Nothing
		Else	
			Return columnValue.Value
		End If
		End Get
Set
		' The setter takes a plain Integer, so it always stores a number; setting the column to
		' null goes through Fk_VencimentoHasValue.
		SetColumnValue(Columns.Fk_Vencimento, value)
End Set
End Property

<XmlIgnore()> _
	Public Property Fk_VencimentoHasValue() As Boolean
		Get
			' Checks the raw nullable value, so it is not affected by the 0 that the Fk_Vencimento
			' getter substitutes.
			If GetColumnValue(Of Integer?)(Columns.Fk_Vencimento).HasValue then
				Return true
			Else
				Return false
			End IF
		End Get
		Set
			' Setting False stores null. Setting True stores 0 only when the column is currently
			' null and leaves an existing value unchanged. Example: with 7 stored, True keeps 7;
			' with null stored, True gives 0.
			Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
			If Not Value then
				SetColumnValue(Columns.Fk_Vencimento, Nothing)
			Elseif Value And Not columnValue.HasValue then
				SetColumnValue(Columns.Fk_Vencimento, 0)
			End if
			
		End Set
	End Property
	
	<XmlAttribute("ValorFixo")> _
    Public Property ValorFixo() As Double
Get
		Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
		If Not columnValue.HasValue Then
			' As with Fk_Vencimento, a null ValorFixo reads as 0.0; ValorFixoHasValue
			' distinguishes it from a stored zero.
			Return Nothing
		Else	
			Return columnValue.Value
		End If
		End Get
Set
		SetColumnValue(Columns.ValorFixo, value)
End Set
End Property

<XmlIgnore()> _
	Public Property ValorFixoHasValue() As Boolean
		Get
			If GetColumnValue(Of Double?)(Columns.ValorFixo).HasValue then
				Return true
			Else
				Return false
			End IF
		End Get
		Set
			Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
			' Same rule as the other HasValue setters: False sets the column to null, and True
			' fills in 0 only if nothing is stored.
			If Not Value then
				SetColumnValue(Columns.ValorFixo, Nothing)
			Elseif Value And Not columnValue.HasValue then
				SetColumnValue(Columns.ValorFixo, 0)
			End if
			
		End Set
	End Property
	
	<XmlAttribute("ValorFixoR")> _
    Public Property ValorFixoR() As Double
Get
		Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
		If Not columnValue.HasValue Then
			' Same null-to-0.0 rule as ValorFixo, with ValorFixoRHasValue as its flag.
			Return Nothing
		Else	
			Return columnValue.Value
		End If
		End Get
Set
		SetColumnValue(Columns.ValorFixoR, value)
End Set
End Property

<XmlIgnore()> _
	Public Property ValorFixoRHasValue() As Boolean
		Get
			If GetColumnValue(Of Double?)(Columns.ValorFixoR).HasValue then
				Return true
			Else
				Return false
			End IF
		End Get
		Set
			Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
			If Not Value then
				SetColumnValue(Columns.ValorFixoR, Nothing)
			Elseif Value And Not columnValue.HasValue then
				SetColumnValue(Columns.ValorFixoR, 0)
			End if
			
		End Set
	End Property
	
	<XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
Get
		Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
		If Not columnValue.HasValue Then
			' A null date reads as the fixed fallback date built here rather than failing. A
			' stored date equal to that fallback is indistinguishable from null through this
			' getter, so callers check CreatedOnHasValue.
			Return New DateTime(1900, 1, 1)
		Else	
			Return columnValue.Value
		End If
		End Get
Set
		SetColumnValue(Columns.CreatedOn, value)
End Set
End Property

<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
		Get
			If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue then
				Return true
			Else
				Return false
			End IF
		End Get
		Set
			Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
			If Not Value then
				SetColumnValue(Columns.CreatedOn, Nothing)
			Elseif Value And Not columnValue.HasValue then
				' True on a null column stores the same fallback date that the getter returns. The
				' getter's output does not change, but the column is no longer null.
				SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			End if
			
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
		Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
		If Not columnValue.HasValue Then
			' Same fallback date as CreatedOn for a null value; ModifiedOnHasValue tells the two
			' apart.
			Return New DateTime(1900, 1, 1)
		Else	
			Return columnValue.Value
		End If
		End Get
Set
		SetColumnValue(Columns.ModifiedOn, value)
End Set
End Property

<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
		Get
			If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue then
				Return true
			Else
				Return false
			End IF
		End Get
		Set
			Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
			If Not Value then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			Elseif Value And Not columnValue.HasValue then
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
			End if
			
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
	<XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
Get
		Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
		If Not columnValue.HasValue Then
			' Same fallback date as CreatedOn for a null value; DeletedOnHasValue tells the two
			' apart.
			Return New DateTime(1900, 1, 1)
		Else	
			Return columnValue.Value
		End If
		End Get
Set
		SetColumnValue(Columns.DeletedOn, value)
End Set
End Property

<XmlIgnore()> _
	Public Property DeletedOnHasValue() As Boolean
		Get
			If GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue then
				Return true
			Else
				Return false
			End IF
		End Get
		Set
			Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
			If Not Value then
				SetColumnValue(Columns.DeletedOn, Nothing)
			Elseif Value And Not columnValue.HasValue then
				SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
			End if
			
		End Set
	End Property
	
	<XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
Get
		Return GetColumnValue(Of String)(Columns.DeletedBy)
		End Get
Set
		SetColumnValue(Columns.DeletedBy, value)
End Set
End Property
#End Region

#Region "Shared Methods"

    'No foreign keys for this table

	Public Shared Sub Insert(varFk_Vencimento As Integer, varValorFixo As Double, varValorFixoR As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
	' Because every parameter is non-nullable, this helper cannot insert null into any column. The
	' key is left for the database to generate.
	Dim item As New VencimentosIsencaoHorario()	
		item.Fk_Vencimento = varFk_Vencimento
		item.ValorFixo = varValorFixo
		item.ValorFixoR = varValorFixoR
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		item.DeletedOn = varDeletedOn
		item.DeletedBy = varDeletedBy
	
		' Takes the user name from the web request when an HttpContext exists, otherwise from the
		' thread's principal, and passes it to Save.
		If Not System.Web.HttpContext.Current Is nothing Then
        	item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
        	item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
	End Sub
	
    
	Public Shared Sub Update(varPk_VencimentoIsencaoHorario As Integer, varFk_Vencimento As Integer, varValorFixo As Double, varValorFixoR As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
		' Builds a detached record from the arguments instead of loading the stored row, so every
		' column is written with the given values.
		Dim item As New VencimentosIsencaoHorario()
		item.Pk_VencimentoIsencaoHorario = varPk_VencimentoIsencaoHorario
		item.Fk_Vencimento = varFk_Vencimento
		item.ValorFixo = varValorFixo
		item.ValorFixoR = varValorFixoR
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		item.DeletedOn = varDeletedOn
		item.DeletedBy = varDeletedBy
	
		' Marking the record as not new makes Save issue an update keyed on
		' Pk_VencimentoIsencaoHorario instead of an insert; without this line the call would add a
		' new row.
		item.IsNew = false
		If Not System.Web.HttpContext.Current Is Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
    End Sub

#End Region

#Region "Columns Struct"
	Public Shared ReadOnly Property Pk_VencimentoIsencaoHorarioColumn() As TableSchema.TableColumn
	Get
		' Reading Schema here builds the schema on first use, so these accessors work without an
		' instance.
		Return Schema.Columns(0)
	End Get
	End Property
	Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
	Get
		Return Schema.Columns(1)
	End Get
	End Property
	Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
	Get
		Return Schema.Columns(2)
	End Get
	End Property
	Public Shared ReadOnly Property ValorFixoRColumn() As TableSchema.TableColumn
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
	Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
	Get
		Return Schema.Columns(8)
	End Get
	End Property
	Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
	Get
		Return Schema.Columns(9)
	End Get
	End Property
#End Region

	
	
	
#Region "Columns Struct"
	Public Structure Columns
		''' <summary>
		''' Database column names used as keys for GetColumnValue and SetColumnValue. The key and
		''' foreign key names use uppercase PK_ and FK_ prefixes, unlike the property names.
		''' </summary>
		Public Shared Pk_VencimentoIsencaoHorario As String = "PK_VencimentoIsencaoHorario"
 		Public Shared Fk_Vencimento As String = "FK_Vencimento"
 		Public Shared ValorFixo As String = "ValorFixo"
 		Public Shared ValorFixoR As String = "ValorFixoR"
 		Public Shared CreatedOn As String = "CreatedOn"
 		Public Shared CreatedBy As String = "CreatedBy"
 		Public Shared ModifiedOn As String = "ModifiedOn"
 		Public Shared ModifiedBy As String = "ModifiedBy"
 		Public Shared DeletedOn As String = "DeletedOn"
 		Public Shared DeletedBy As String = "DeletedBy"
 		''' <summary>
 		''' A Visual Basic Structure must declare at least one instance member. This field satisfies
 		''' that rule and is never read in this file.
 		''' </summary>
 		Dim x As Integer
	End Structure
	#End Region	

End Class
End Namespace
