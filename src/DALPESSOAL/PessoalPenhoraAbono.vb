' Maps the dbo PessoalPenhoraAbono table to a SubSonic active record, along with a list type that
' can filter itself in memory. The record's shared schema is built once, on the first construction
' or the first Schema access. It is then registered with the SubSonicProviderGalmelioPessoal
' provider and read by every property, typed-column accessor and query. Properties read and write
' through GetColumnValue and SetColumnValue, keyed by the names in Columns, and turn database
' nulls into 0, False or 1 January 1900. HasValue companions test or clear those nulls. Shared
' Insert and Update copy every column from their arguments and save under the current web user's
' or the thread principal's name.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Linq
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Controller class for PessoalPenhoraAbono
	''' </summary>
	<System.Serializable()> _
	Public Class PessoalPenhoraAbonoCollection
        Inherits ActiveList(Of PessoalPenhoraAbono, PessoalPenhoraAbonoCollection)

        ''' <summary>
        ''' Applies the list's where conditions to the records already loaded instead of querying
        ''' again. An item is dropped as soon as one Equals condition fails to match its property
        ''' value, and conditions with any other Comparison never remove anything. Example: with a
        ''' single where TipoGrupoAbono = 3, items holding 3 stay and items holding 0 or 5 go. The
        ''' same list is returned, changed in place.
        ''' </summary>
        Public Function Filter() As PessoalPenhoraAbonoCollection
            ' Walks backwards so that removing the current item does not shift the indices still
            ' to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As PessoalPenhoraAbono = Me(i)

                ' Every condition must hold; the first one that fails removes the item, and Exit
                ' For skips the remaining conditions.
                For Each there As Where In wheres
                    Dim shouldRemove As Boolean = False
                    Dim p As System.Reflection.PropertyInfo
                    ' The condition's ColumnName is looked up as a property name on the record,
                    ' ignoring case, so the database column's spelling works too.
                    p = item.[GetType]().GetProperty(there.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If p.CanRead Then
                        ' Values come through the property getters, so a null TipoGrupoAbono
                        ' compares as 0, a null DescontaNaPenhora as False and a null date as 1
                        ' January 1900.
                        Dim val As Object = p.GetValue(item, Nothing)
                        Select Case there.Comparison
                            Case Comparison.Equals
                                ' Object.Equals on boxed values also compares their types, so a
                                ' Long 3 parameter does not match an Integer 3 property.
                                If Not Object.Equals(val, there.ParameterValue) Then
                                    shouldRemove = True
                                End If
                                Exit Select
                            Case Else
                                Exit Select
                        End Select
                    End If
                    If shouldRemove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns this same list, so calls can be chained.
            Return Me
        End Function

    End Class
	''' <summary>
	''' Active Record object for PessoalPenhoraAbono
	''' </summary>
	<System.Serializable()> _
	Partial Public Class PessoalPenhoraAbono
        Inherits ActiveRecord(Of PessoalPenhoraAbono)
#Region " Default Settings "
		''' <summary>
		''' Creates an unsaved record with defaults applied through SetDefaults, marked new so that
		''' Save inserts it.
		''' </summary>
		Sub New()
            SetSQLProps()
			InitSetDefaults
            MarkNew()
		End Sub
		
		''' <summary>
		''' Creates an unsaved record and applies ForceDefaults only when useDatabaseDefaults is
		''' True; with False, no defaults are set at all.
		''' </summary>
		Sub New(ByVal useDatabaseDefaults as Boolean)
		    SetSQLProps()
		    if useDatabaseDefaults then
		        ForceDefaults()
			end if
            MarkNew()
		End Sub
	
	
		Private Sub InitSetDefaults()
			SetDefaults()
		end Sub
		
        ''' <summary>
        ''' Applies defaults, then loads the row whose primary key equals keyID.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            SetSQLProps()
			InitSetDefaults
            LoadByKey(keyID)
		End Sub
    	 
        ''' <summary>
        ''' Applies defaults, then loads by a single column equality; columnName is a database
        ''' column name such as those held in Columns.
        ''' </summary>
        Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
			InitSetDefaults
            LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor calls this first, so the shared schema exists before any column is
		''' read or written.
		''' </summary>
		Protected Shared Sub SetSQLProps() 
		    GetTableSchema()
		End Sub
		
#End Region

#Region ".ctors and Default Settings"


#End Region

#Region "Schema Accessor"
		''' <summary>
		''' Builds the schema on demand, so shared members such as CreateQuery and the typed columns
		''' work before any record has been constructed.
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
		''' Runs only once because of the IsSchemaInitialized guard. The order of the Columns.Add
		''' calls fixes the positions that the typed column properties read by index, so any column
		''' added or moved here must be matched there.
		''' </summary>
		Private Shared Sub GetTableSchema() 
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("PessoalPenhoraAbono", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_PessoalPenhoraAbono As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_PessoalPenhoraAbono.ColumnName = "PK_PessoalPenhoraAbono"
				colvarPk_PessoalPenhoraAbono.DataType = DbType.Int32
				colvarPk_PessoalPenhoraAbono.MaxLength = 0
				' Only the key is auto-incremented, so the database assigns it on insert and every
				' other column comes from the record.
				colvarPk_PessoalPenhoraAbono.AutoIncrement = True
				colvarPk_PessoalPenhoraAbono.IsNullable = False
				colvarPk_PessoalPenhoraAbono.IsPrimaryKey = True
				colvarPk_PessoalPenhoraAbono.IsForeignKey = False
				colvarPk_PessoalPenhoraAbono.IsReadOnly = False
				' Lands at position 0, which Pk_PessoalPenhoraAbonoColumn reads.
				schema.Columns.Add(colvarPk_PessoalPenhoraAbono)
				
				Dim colvarFk_PessoalPenhora As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_PessoalPenhora.ColumnName = "FK_PessoalPenhora"
				colvarFk_PessoalPenhora.DataType = DbType.Int32
				colvarFk_PessoalPenhora.MaxLength = 0
				colvarFk_PessoalPenhora.AutoIncrement = False
				colvarFk_PessoalPenhora.IsNullable = True
				colvarFk_PessoalPenhora.IsPrimaryKey = False
				' Declared as an ordinary nullable integer; the schema records no foreign-key link
				' for it.
				colvarFk_PessoalPenhora.IsForeignKey = False
				colvarFk_PessoalPenhora.IsReadOnly = False
				schema.Columns.Add(colvarFk_PessoalPenhora)
				
				Dim colvarTipoGrupoAbono As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTipoGrupoAbono.ColumnName = "TipoGrupoAbono"
				colvarTipoGrupoAbono.DataType = DbType.Int32
				colvarTipoGrupoAbono.MaxLength = 0
				colvarTipoGrupoAbono.AutoIncrement = False
				colvarTipoGrupoAbono.IsNullable = True
				colvarTipoGrupoAbono.IsPrimaryKey = False
				colvarTipoGrupoAbono.IsForeignKey = False
				colvarTipoGrupoAbono.IsReadOnly = False
				schema.Columns.Add(colvarTipoGrupoAbono)
				
				Dim colvarClassifGrupoAbono As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarClassifGrupoAbono.ColumnName = "ClassifGrupoAbono"
				' AnsiString with MaxLength 50 describes a non-Unicode text column of up to 50
				' characters.
				colvarClassifGrupoAbono.DataType = DbType.AnsiString
				colvarClassifGrupoAbono.MaxLength = 50
				colvarClassifGrupoAbono.AutoIncrement = False
				colvarClassifGrupoAbono.IsNullable = True
				colvarClassifGrupoAbono.IsPrimaryKey = False
				colvarClassifGrupoAbono.IsForeignKey = False
				colvarClassifGrupoAbono.IsReadOnly = False
				schema.Columns.Add(colvarClassifGrupoAbono)
				
				Dim colvarDescricaoGrupoAbono As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDescricaoGrupoAbono.ColumnName = "DescricaoGrupoAbono"
				colvarDescricaoGrupoAbono.DataType = DbType.AnsiString
				colvarDescricaoGrupoAbono.MaxLength = 255
				colvarDescricaoGrupoAbono.AutoIncrement = False
				colvarDescricaoGrupoAbono.IsNullable = True
				colvarDescricaoGrupoAbono.IsPrimaryKey = False
				colvarDescricaoGrupoAbono.IsForeignKey = False
				colvarDescricaoGrupoAbono.IsReadOnly = False
				schema.Columns.Add(colvarDescricaoGrupoAbono)
				
				Dim colvarDescontaNaPenhora As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDescontaNaPenhora.ColumnName = "DescontaNaPenhora"
				colvarDescontaNaPenhora.DataType = DbType.Boolean
				colvarDescontaNaPenhora.MaxLength = 0
				colvarDescontaNaPenhora.AutoIncrement = False
				colvarDescontaNaPenhora.IsNullable = True
				colvarDescontaNaPenhora.IsPrimaryKey = False
				colvarDescontaNaPenhora.IsForeignKey = False
				colvarDescontaNaPenhora.IsReadOnly = False
				schema.Columns.Add(colvarDescontaNaPenhora)
				
				' The six audit columns from here on are all nullable: the On columns are
				' DateTime, and the By columns are AnsiString of up to 250 characters.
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
				
				' Stored before registration, so the Schema property and later constructors find
				' it.
				BaseSchema = schema
				' Tell the DataService that this schema exists.
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("PessoalPenhoraAbono",schema)
			End If
		End Sub
		
#End Region

#Region "Query Accessor"
		''' <summary>
		''' Starts an ad-hoc query over this table; going through Schema ensures the schema is built
		''' first.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region

#Region "Props"
		
		''' <summary>
		''' The database assigns this key on insert, and Update relies on it to choose the row to
		''' overwrite.
		''' </summary>
		<XmlAttribute("Pk_PessoalPenhoraAbono")> _
		Public Property Pk_PessoalPenhoraAbono() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_PessoalPenhoraAbono)
			End Get
			Set
				SetColumnValue(Columns.Pk_PessoalPenhoraAbono, value)
			End Set
		End Property
		  
		''' <summary>
		''' A null FK_PessoalPenhora reads as 0, because returning Nothing from an Integer getter
		''' yields the type's default. So 0 and null cannot be told apart here;
		''' Fk_PessoalPenhoraHasValue makes that distinction.
		''' </summary>
		<XmlAttribute("Fk_PessoalPenhora")> _
		Public Property Fk_PessoalPenhora() As Integer
			Get
				Dim temp as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalPenhora)
				if (temp.HasValue) then return temp.Value else return Nothing
			End Get
			Set
				' Assigning any Integer, including 0, stores a value, so this setter can never
				' write null.
				SetColumnValue(Columns.Fk_PessoalPenhora, value)
			End Set
		End Property
		
		''' <summary>
		''' Excluded from XML, so serialization carries only the column values. Setting False writes
		''' null. Setting True writes 0 only when the column is null and otherwise keeps the current
		''' value, so 7 stays 7.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_PessoalPenhoraHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalPenhora).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim temp as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalPenhora)
				If Not value Then
					SetColumnValue(Columns.Fk_PessoalPenhora, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.Fk_PessoalPenhora, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Same null handling as Fk_PessoalPenhora: a null reads as 0.
		''' </summary>
		<XmlAttribute("TipoGrupoAbono")> _
		Public Property TipoGrupoAbono() As Integer
			Get
				Dim temp as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoGrupoAbono)
				if (temp.HasValue) then return temp.Value else return Nothing
			End Get
			Set
				SetColumnValue(Columns.TipoGrupoAbono, value)
			End Set
		End Property
		
		''' <summary>
		''' False clears the column to null; True fills a null with 0 and leaves an existing value
		''' alone.
		''' </summary>
		<XmlIgnore()> _
		Public Property TipoGrupoAbonoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.TipoGrupoAbono).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim temp as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoGrupoAbono)
				If Not value Then
					SetColumnValue(Columns.TipoGrupoAbono, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.TipoGrupoAbono, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Text columns pass nulls straight through as Nothing, with no substitution.
		''' </summary>
		<XmlAttribute("ClassifGrupoAbono")> _
		Public Property ClassifGrupoAbono() As String
			Get
				Return GetColumnValue(Of String)(Columns.ClassifGrupoAbono)
			End Get
			Set
				SetColumnValue(Columns.ClassifGrupoAbono, value)
			End Set
		End Property
		  
		<XmlAttribute("DescricaoGrupoAbono")> _
		Public Property DescricaoGrupoAbono() As String
			Get
				Return GetColumnValue(Of String)(Columns.DescricaoGrupoAbono)
			End Get
			Set
				SetColumnValue(Columns.DescricaoGrupoAbono, value)
			End Set
		End Property
		  
		''' <summary>
		''' A null reads as False, so an unset flag and an explicit False look the same unless
		''' DescontaNaPenhoraHasValue is checked.
		''' </summary>
		<XmlAttribute("DescontaNaPenhora")> _
		Public Property DescontaNaPenhora() As Boolean
			Get
				Dim temp as Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.DescontaNaPenhora)
				if (temp.HasValue) then return temp.Value else return Nothing
			End Get
			Set
				SetColumnValue(Columns.DescontaNaPenhora, value)
			End Set
		End Property
		
		''' <summary>
		''' True fills a null with False, not True: it only marks the column as present, and it
		''' leaves an existing True or False untouched.
		''' </summary>
		<XmlIgnore()> _
		Public Property DescontaNaPenhoraHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.DescontaNaPenhora).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim temp as Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.DescontaNaPenhora)
				If Not value Then
					SetColumnValue(Columns.DescontaNaPenhora, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.DescontaNaPenhora, false)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' A null CreatedOn reads as 1 January 1900 at midnight rather than DateTime.MinValue.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim temp as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				if (temp.HasValue) then return temp.Value else return New DateTime( 1900, 1, 1, 0, 0, 0)
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting True on a null stores that same 1 January 1900 value, which afterwards reads
		''' back as a real date.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim temp as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.CreatedOn, New DateTime( 1900, 1, 1, 0, 0, 0))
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
		  
		''' <summary>
		''' Same 1 January 1900 substitution for a null as CreatedOn.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim temp as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				if (temp.HasValue) then return temp.Value else return New DateTime( 1900, 1, 1, 0, 0, 0)
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' False writes null; True fills a null with 1 January 1900 and keeps any existing date.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim temp as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.ModifiedOn, New DateTime( 1900, 1, 1, 0, 0, 0))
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
		  
		''' <summary>
		''' Same 1 January 1900 substitution for a null as CreatedOn.
		''' </summary>
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
				Dim temp as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				if (temp.HasValue) then return temp.Value else return New DateTime( 1900, 1, 1, 0, 0, 0)
			End Get
			Set
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' False writes null; True fills a null with 1 January 1900 and keeps any existing date.
		''' </summary>
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
					Return True
				End If
				Return False
			End Get
			Set
				Dim temp as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And temp Is Nothing Then
					SetColumnValue(Columns.DeletedOn, New DateTime( 1900, 1, 1, 0, 0, 0))
				End If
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


#Region "Inserts"
    
    	''' <summary>
    	''' The value-type arguments are not nullable, so every Integer, Boolean and DateTime column
    	''' gets a non-null value: passing 0, False or a date stores exactly that. The record comes
    	''' from New(), so it is marked new and Save inserts it, leaving the key to the database.
    	''' </summary>
    	Public Shared Sub Insert(varFk_PessoalPenhora as Integer,varTipoGrupoAbono as Integer,varClassifGrupoAbono as String,varDescricaoGrupoAbono as String,varDescontaNaPenhora as Boolean,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String,varDeletedOn as DateTime,varDeletedBy as String)
			Dim item As New PessoalPenhoraAbono()

			item.Fk_PessoalPenhora = varFk_PessoalPenhora

			item.TipoGrupoAbono = varTipoGrupoAbono

			item.ClassifGrupoAbono = varClassifGrupoAbono

			item.DescricaoGrupoAbono = varDescricaoGrupoAbono

			item.DescontaNaPenhora = varDescontaNaPenhora

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			item.DeletedOn = varDeletedOn

			item.DeletedBy = varDeletedBy

        ' Inside a web request, the saving user is the request identity's name; on any other
        ' thread, such as a batch job, it is the thread principal's name.
        if System.Web.HttpContext.Current IsNot Nothing Then
			    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
	    End Sub
    
#End Region

#Region "Updates"
    
	    ''' <summary>
	    ''' Writes every column of the row identified by varPk_PessoalPenhoraAbono without reading
	    ''' it first. Each argument replaces the stored value, so no column can be left as it was,
	    ''' and the nullable Integer, Boolean and DateTime columns cannot be set to null through
	    ''' this method.
	    ''' </summary>
	    Public Shared Sub Update(varPk_PessoalPenhoraAbono as Integer,varFk_PessoalPenhora as Integer,varTipoGrupoAbono as Integer,varClassifGrupoAbono as String,varDescricaoGrupoAbono as String,varDescontaNaPenhora as Boolean,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String,varDeletedOn as DateTime,varDeletedBy as String)
		    Dim item As New PessoalPenhoraAbono()

			item.Pk_PessoalPenhoraAbono = varPk_PessoalPenhoraAbono

			item.Fk_PessoalPenhora = varFk_PessoalPenhora

			item.TipoGrupoAbono = varTipoGrupoAbono

			item.ClassifGrupoAbono = varClassifGrupoAbono

			item.DescricaoGrupoAbono = varDescricaoGrupoAbono

			item.DescontaNaPenhora = varDescontaNaPenhora

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			item.DeletedOn = varDeletedOn

			item.DeletedBy = varDeletedBy

	    ' New() marked the record as new; clearing IsNew makes Save update the existing row
	    ' instead of inserting a copy.
	    item.IsNew = False

        ' Picks the saving user the same way as Insert: the web request's identity if present,
        ' otherwise the thread principal.
        if System.Web.HttpContext.Current IsNot Nothing Then
		    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
	    End Sub    
   
#End Region

#Region "Delete Methods"

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Each typed column returns Schema.Columns by position, matching the Add order in
        ''' GetTableSchema: position 0 is the key and 11 is DeletedBy.
        ''' </summary>
        Public Shared ReadOnly Property Pk_PessoalPenhoraAbonoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_PessoalPenhoraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property TipoGrupoAbonoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property ClassifGrupoAbonoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoGrupoAbonoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property DescontaNaPenhoraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' Position 11 is the last of the twelve columns added in GetTableSchema.
                Return Schema.Columns(11)
            End Get
        End Property

#End Region

#Region "Columns Struct"
		''' <summary>
		''' Maps each property name to its database column name. The key and foreign key differ only
		''' in case (Pk_ against PK_, Fk_ against FK_), and the properties pass these strings to
		''' GetColumnValue and SetColumnValue.
		''' </summary>
		Public Structure Columns
			
			 ''' <summary>
			 ''' A Visual Basic structure must declare at least one instance member, and this field
			 ''' supplies it.
			 ''' </summary>
			 Dim x As Integer
			 Public Shared Pk_PessoalPenhoraAbono As String = "PK_PessoalPenhoraAbono"
			 Public Shared Fk_PessoalPenhora As String = "FK_PessoalPenhora"
			 Public Shared TipoGrupoAbono As String = "TipoGrupoAbono"
			 Public Shared ClassifGrupoAbono As String = "ClassifGrupoAbono"
			 Public Shared DescricaoGrupoAbono As String = "DescricaoGrupoAbono"
			 Public Shared DescontaNaPenhora As String = "DescontaNaPenhora"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			 Public Shared DeletedOn As String = "DeletedOn"
			 Public Shared DeletedBy As String = "DeletedBy"
			
		End Structure
#End Region

	End Class
End Namespace
