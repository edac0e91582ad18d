' Maps one row of the CA_DescritorMetaPeriodo table (schema dbo) to an object on a SubSonic
' ActiveRecord base that stores column values by name. The first constructor call or Schema access
' builds the column list once, keeps it in the shared base schema and registers it with the
' SubSonic provider; queries and the typed column properties depend on it. Typed properties read
' and write through GetColumnValue and SetColumnValue, keyed by the names in the Columns
' structure, and turn nulls into fixed defaults. The paired HasValue properties expose and control
' the null state. Shared Insert and Update build a fresh record from their arguments and save it
' under the current user's name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Web
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' This is an ActiveRecord class which wraps the CA_DescritorMetaPeriodo table.
	''' </summary>
	<Serializable> _
	Public Class DescritorMetaPeriodo
		Inherits ActiveRecord(Of DescritorMetaPeriodo)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved record. The schema is ensured first so that defaults and values have
		''' columns to attach to. SetDefaults then fills starting values, and MarkNew flags the
		''' record so that a later Save inserts it.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this one never calls SetDefaults. With True it
		''' applies ForceDefaults instead; with False the record starts with neither, but it is
		''' still marked new.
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
		''' Loads the row whose primary key equals keyID. Unlike the two constructors above, it does
		''' not call MarkNew.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' columnName must be one of the schema's column names as held in Columns, such as
		''' PK_DescritorMetaPeriodo, not the property spelling Pk_DescritorMetaPeriodo.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Safe to call repeatedly because it only delegates to GetTableSchema, which does nothing
		''' once the schema is initialized; that is why every constructor can call it first.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		
		''' <summary>
		''' Builds the schema lazily on first use, so shared callers such as CreateQuery and the
		''' typed column properties work before any instance exists.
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
            ' The IsSchemaInitialized guard keeps the column list from being built and registered
            ' with the provider more than once.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("CA_DescritorMetaPeriodo", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkDescritorMetaPeriodo As New TableSchema.TableColumn(schema)
                colvarPkDescritorMetaPeriodo.ColumnName = "PK_DescritorMetaPeriodo"
                colvarPkDescritorMetaPeriodo.DataType = DbType.Int32
                colvarPkDescritorMetaPeriodo.MaxLength = 0
                ' Marked auto-increment and primary key, so Insert below never assigns it and
                ' Update uses it to pick the row.
                colvarPkDescritorMetaPeriodo.AutoIncrement = True
                colvarPkDescritorMetaPeriodo.IsNullable = False
                colvarPkDescritorMetaPeriodo.IsPrimaryKey = True
                colvarPkDescritorMetaPeriodo.IsForeignKey = False
                colvarPkDescritorMetaPeriodo.IsReadOnly = False
                ' Columns are added in a fixed order, and the typed column properties further down
                ' fetch them by position 0 to 7. Inserting or reordering an Add call shifts those
                ' indexes.
                schema.Columns.Add(colvarPkDescritorMetaPeriodo)

                Dim colvarFkDescritorMeta As New TableSchema.TableColumn(schema)
                colvarFkDescritorMeta.ColumnName = "FK_DescritorMeta"
                colvarFkDescritorMeta.DataType = DbType.Int32
                colvarFkDescritorMeta.MaxLength = 0
                colvarFkDescritorMeta.AutoIncrement = False
                colvarFkDescritorMeta.IsNullable = True
                colvarFkDescritorMeta.IsPrimaryKey = False
                colvarFkDescritorMeta.IsForeignKey = False
                colvarFkDescritorMeta.IsReadOnly = False
                schema.Columns.Add(colvarFkDescritorMeta)

                Dim colvarPeriodo As New TableSchema.TableColumn(schema)
                colvarPeriodo.ColumnName = "Periodo"
                colvarPeriodo.DataType = DbType.Int32
                colvarPeriodo.MaxLength = 0
                colvarPeriodo.AutoIncrement = False
                colvarPeriodo.IsNullable = True
                colvarPeriodo.IsPrimaryKey = False
                colvarPeriodo.IsForeignKey = False
                colvarPeriodo.IsReadOnly = False
                schema.Columns.Add(colvarPeriodo)

                Dim colvarAtivo As New TableSchema.TableColumn(schema)
                colvarAtivo.ColumnName = "Ativo"
                colvarAtivo.DataType = DbType.Boolean
                colvarAtivo.MaxLength = 0
                colvarAtivo.AutoIncrement = False
                colvarAtivo.IsNullable = True
                colvarAtivo.IsPrimaryKey = False
                colvarAtivo.IsForeignKey = False
                colvarAtivo.IsReadOnly = False
                schema.Columns.Add(colvarAtivo)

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
                ' AnsiString with MaxLength 50 describes non-Unicode text of up to 50 characters.
                ' The numeric, boolean and date columns use MaxLength 0 because their types carry
                ' no length.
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

                ' The Schema property returns this shared value, so it must be set before anything
                ' queries through the provider.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_DescritorMetaPeriodo",schema)
            End If
        End Sub
		
		Public Shared Function CreateQuery() As Query
			' Goes through Schema rather than BaseSchema, so the query is never built over a table
			' that is not yet initialized.
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		
		<XmlAttribute("Pk_DescritorMetaPeriodo")> _
		Public Property Pk_DescritorMetaPeriodo() As Integer 
			Get
				' The key column is declared non-nullable, so it is read as a plain Integer
				' without the null mapping used by the other properties.
				Return GetColumnValue(Of Integer)(Columns.Pk_DescritorMetaPeriodo)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_DescritorMetaPeriodo, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_DescritorMeta")> _
		Public Property Fk_DescritorMeta() As Integer 
			Get
				' A null FK_DescritorMeta is reported as 0, so this getter cannot tell null from a
				' stored 0; Fk_DescritorMetaHasValue makes that distinction.
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_DescritorMeta)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_DescritorMeta, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property [Fk_DescritorMetaHasValue]() As Boolean
			Get
                ' True whenever the column holds any value, including 0.
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_DescritorMeta) Is Nothing
			End Get
			Set(ByVal value As Boolean)
                Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_DescritorMeta)
				' Setting False writes null. Setting True writes 0 only when the column is null,
				' so an existing value survives. For example, 12 stays 12 after setting True,
				' while null becomes 0.
				If value = False Then
					SetColumnValue( Columns.Fk_DescritorMeta, Nothing )
				Else
                    If (value = True) And (tmp Is Nothing) Then
                        SetColumnValue(Columns.Fk_DescritorMeta, 0)
                    End If
				End If
			End Set
		End Property
		
		<XmlAttribute("Periodo")> _
		Public Property Periodo() As Integer 
			Get
				' Null reads as 0, the same mapping as Fk_DescritorMeta; PeriodoHasValue separates
				' a missing period from a stored 0.
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Periodo)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Periodo, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property [PeriodoHasValue]() As Boolean
			Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Periodo) Is Nothing
			End Get
			Set(ByVal value As Boolean)
                Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Periodo)
				' Same rule as Fk_DescritorMetaHasValue: False clears to null, and True fills 0
				' only if the column is currently null.
				If value = False Then
					SetColumnValue( Columns.Periodo, Nothing )
				Else
                    If (value = True) And (tmp Is Nothing) Then
                        SetColumnValue(Columns.Periodo, 0)
                    End If
				End If
			End Set
		End Property
		
		<XmlAttribute("Ativo")> _
		Public Property Ativo() As Boolean 
			Get
				' Null reads as False, so an unset flag and an explicit False look the same here.
				Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Ativo, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property [AtivoHasValue]() As Boolean
			Get
                Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo) Is Nothing
			End Get
			Set(ByVal value As Boolean)
                Dim tmp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)
				' True on a null column stores False as a placeholder; a stored True or False is
				' left unchanged.
				If value = False Then
					SetColumnValue( Columns.Ativo, Nothing )
				Else
                    If (value = True) And (tmp Is Nothing) Then
                        SetColumnValue(Columns.Ativo, False)
                    End If
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime 
			Get
				' Null reads as 1 January 1900, which is also the placeholder written by
				' CreatedOnHasValue. A real value of that date is indistinguishable from null
				' through this getter.
				Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not result.HasValue Then
					Return New DateTime(1900,1,1)
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property [CreatedOnHasValue]() As Boolean
			Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
			End Get
			Set(ByVal value As Boolean)
                Dim tmp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If value = False Then
					SetColumnValue( Columns.CreatedOn, Nothing )
				Else
                    If (value = True) And (tmp Is Nothing) Then
                        ' Stores the same 1900-01-01 placeholder that the getter returns for null,
                        ' so reading back right after setting True gives an identical date either
                        ' way.
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
                    End If
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String 
			Get
				' No default is substituted here, unlike the nullable value-type properties above.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime 
			Get
				' Same 1900-01-01 mapping for null as CreatedOn; check ModifiedOnHasValue to tell
				' them apart.
				Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not result.HasValue Then
					Return New DateTime(1900,1,1)
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property [ModifiedOnHasValue]() As Boolean
			Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
			End Get
			Set(ByVal value As Boolean)
                Dim tmp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If value = False Then
					SetColumnValue( Columns.ModifiedOn, Nothing )
				Else
                    If (value = True) And (tmp Is Nothing) Then
                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
                    End If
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
		
		'''<summary>
		''' An ActiveRecord method.
		''' </summary>
		Public Shared Sub Insert( varFk_DescritorMeta As Integer,varPeriodo As Integer,varAtivo As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String) 
			' Starts from the parameterless constructor, so SetDefaults runs and the record is
			' marked new before the arguments overwrite the columns.
			Dim item As New DescritorMetaPeriodo()
			
			' Every argument is a non-nullable type, so the nullable Integer, Boolean and DateTime
			' columns always receive a value here. Storing null needs an instance and the HasValue
			' properties instead.
			item.Fk_DescritorMeta = varFk_DescritorMeta
			
			item.Periodo = varPeriodo
			
			item.Ativo = varAtivo
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			' Outside a web request HttpContext.Current is Nothing, so the name comes from the
			' thread's current principal instead. Either way, that name is what Save receives.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		'''<summary>
		''' An ActiveRecord method.
		''' </summary>
		Public Shared Sub Update( varPk_DescritorMetaPeriodo As Integer,varFk_DescritorMeta As Integer,varPeriodo As Integer,varAtivo As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String) 
			' Builds a new object rather than loading the existing row, so every column, including
			' CreatedOn and CreatedBy, takes the argument values passed in.
			Dim item As New DescritorMetaPeriodo()
			
				item.Pk_DescritorMetaPeriodo = varPk_DescritorMetaPeriodo
				
				item.Fk_DescritorMeta = varFk_DescritorMeta
				
				item.Periodo = varPeriodo
				
				item.Ativo = varAtivo
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
			' Clears the new flag set by the constructor, so Save treats the object as the
			' existing row identified by varPk_DescritorMetaPeriodo rather than inserting a new
			' one.
			item.IsNew = False
			
			' Uses the same choice of user name as Insert.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#Region "Typed Columns"
		
		
        Public Shared ReadOnly Property Pk_DescritorMetaPeriodoColumn() As TableSchema.TableColumn
            Get
                ' Index 0 matches the first Columns.Add in GetTableSchema; each property in this
                ' region relies on that order.
                Return Schema.Columns(0)
            End Get
        End Property
		
		
        Public Shared ReadOnly Property Fk_DescritorMetaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
		
		
        Public Shared ReadOnly Property PeriodoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
		
		
        Public Shared ReadOnly Property AtivoColumn() As TableSchema.TableColumn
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
                ' Index 7 is the last column added in GetTableSchema, so it is the highest valid
                ' position in this list.
                Return Schema.Columns(7)
            End Get
        End Property
		
		#End Region	
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the keys that the properties pass to GetColumnValue and SetColumnValue. Each must
		''' be spelled exactly like a ColumnName set in GetTableSchema, or the lookup targets a
		''' column that the schema lacks.
		''' </summary>
		Public Structure Columns
			 
			 ''' <summary>
			 ''' Visual Basic requires a Structure to declare at least one non-shared field or
			 ''' event, and the shared strings below do not count toward that.
			 ''' </summary>
			 Dim x As Integer
		     ''' <summary>
		     ''' These fields are Shared but not ReadOnly, so assigning to one changes the key for
		     ''' every instance and every property that uses it.
		     ''' </summary>
		     Public Shared Pk_DescritorMetaPeriodo As String = "PK_DescritorMetaPeriodo"
		     
		     Public Shared Fk_DescritorMeta As String = "FK_DescritorMeta"
		     
		     Public Shared Periodo As String = "Periodo"
		     
		     Public Shared Ativo As String = "Ativo"
		     
		     Public Shared CreatedOn As String = "CreatedOn"
		     
		     Public Shared CreatedBy As String = "CreatedBy"
		     
		     Public Shared ModifiedOn As String = "ModifiedOn"
		     
		     Public Shared ModifiedBy As String = "ModifiedBy"
		     
		End Structure
		#End Region	
	End Class
  
	
End Namespace
