' Maps one row of the CA_RelacionamentosResultados table in the database served by the
' SubSonicProviderEnsinoBasico provider. The column schema is built once per type, then registered
' with that provider so queries can find it. Typed properties read and write column values by
' name. Each nullable column also has a HasValue companion, because its main getter turns a null
' into a default value. Shared Insert and Update helpers fill a fresh object from parameters and
' save it under the current user's name, and the typed column accessors return schema columns by
' their position.
Imports System
Imports SubSonic
Imports System.ComponentModel
Imports SubSonic.Utilities
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' This is an ActiveRecord class which wraps the CA_RelacionamentosResultados table.
	''' </summary>
	<Serializable()> _
	Public Class RelacionamentosResultado
		Inherits ActiveRecord(Of RelacionamentosResultado)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Default constructor: builds the schema first, because the defaults and later column
		''' access depend on it, then applies the defaults and marks the object as new so that Save
		''' inserts a row.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' If useDatabaseDefaults is True, ForceDefaults is called instead of SetDefaults. If it is
		''' False, no defaults are applied at all, and the object is still marked new.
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
		''' Loads an existing row by its primary key. The object is not marked new here, so a later
		''' Save acts on that row.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
			 
		''' <summary>
		''' Loads the row whose named column equals the given value. columnName should be one of the
		''' Columns names, which match the schema's ColumnName values.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared and safe to call repeatedly. GetTableSchema only does work while
		''' IsSchemaInitialized is False, so every constructor can call this at no extra cost.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema Accessor"
		''' <summary>
		''' Builds the schema lazily on first access, so shared helpers such as CreateQuery and the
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
		
		''' <summary>
		''' The order of the Columns.Add calls below sets each column's position (Pk 0,
		''' Fk_NivelEnsino 1, through ModifiedBy 8). The typed column properties read columns by
		''' those indexes, so reordering or inserting a column here means changing them as well.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("CA_RelacionamentosResultados", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_RelacionamentosResultados As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_RelacionamentosResultados.ColumnName = "Pk_RelacionamentosResultados"
				colvarPk_RelacionamentosResultados.DataType = DbType.Int32
				colvarPk_RelacionamentosResultados.MaxLength = 0
				' Auto-increment primary key: the database assigns the value on insert, so the
				' Insert helper never sets it.
				colvarPk_RelacionamentosResultados.AutoIncrement = true
				colvarPk_RelacionamentosResultados.IsNullable = false
				colvarPk_RelacionamentosResultados.IsPrimaryKey = true
				colvarPk_RelacionamentosResultados.IsForeignKey = false
				colvarPk_RelacionamentosResultados.IsReadOnly = false
				
				schema.Columns.Add(colvarPk_RelacionamentosResultados)
				
				Dim colvarFk_NivelEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_NivelEnsino.ColumnName = "Fk_NivelEnsino"
				colvarFk_NivelEnsino.DataType = DbType.Int32
				colvarFk_NivelEnsino.MaxLength = 0
				colvarFk_NivelEnsino.AutoIncrement = false
				colvarFk_NivelEnsino.IsNullable = true
				colvarFk_NivelEnsino.IsPrimaryKey = false
				' Flagged as not a foreign key even though the name starts with Fk, so the schema
				' records no relationship for this column.
				colvarFk_NivelEnsino.IsForeignKey = false
				colvarFk_NivelEnsino.IsReadOnly = false
				
				schema.Columns.Add(colvarFk_NivelEnsino)
				
				Dim colvarFk_Disciplinas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_Disciplinas.ColumnName = "Fk_Disciplinas"
				colvarFk_Disciplinas.DataType = DbType.Int32
				colvarFk_Disciplinas.MaxLength = 0
				colvarFk_Disciplinas.AutoIncrement = false
				colvarFk_Disciplinas.IsNullable = true
				colvarFk_Disciplinas.IsPrimaryKey = false
				colvarFk_Disciplinas.IsForeignKey = false
				colvarFk_Disciplinas.IsReadOnly = false
				
				schema.Columns.Add(colvarFk_Disciplinas)
				
				Dim colvarSoUsaNivelDeEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarSoUsaNivelDeEnsino.ColumnName = "SoUsaNivelDeEnsino"
				colvarSoUsaNivelDeEnsino.DataType = DbType.Boolean
				colvarSoUsaNivelDeEnsino.MaxLength = 0
				colvarSoUsaNivelDeEnsino.AutoIncrement = false
				' Every column except the primary key is nullable. That is why the non-string
				' properties below pair a defaulting getter with a HasValue property.
				colvarSoUsaNivelDeEnsino.IsNullable = true
				colvarSoUsaNivelDeEnsino.IsPrimaryKey = false
				colvarSoUsaNivelDeEnsino.IsForeignKey = false
				colvarSoUsaNivelDeEnsino.IsReadOnly = false
				
				schema.Columns.Add(colvarSoUsaNivelDeEnsino)
				
				Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAnoLectivo.ColumnName = "AnoLectivo"
				colvarAnoLectivo.DataType = DbType.Int32
				colvarAnoLectivo.MaxLength = 0
				colvarAnoLectivo.AutoIncrement = false
				colvarAnoLectivo.IsNullable = true
				colvarAnoLectivo.IsPrimaryKey = false
				colvarAnoLectivo.IsForeignKey = false
				colvarAnoLectivo.IsReadOnly = false
				
				schema.Columns.Add(colvarAnoLectivo)
				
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
				' AnsiString with MaxLength 50 describes a non-Unicode column of up to 50
				' characters. CreatedBy and ModifiedBy both use this size.
				colvarCreatedBy.MaxLength = 50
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
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				
				schema.Columns.Add(colvarModifiedBy)
				
				' BaseSchema is assigned before registration, so the Schema property returns this
				' object even while the provider call runs.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_RelacionamentosResultados",schema)
			End If
		End Sub
		
		''' <summary>
		''' Returns a SubSonic Query bound to this table's schema. Reading Schema builds the schema
		''' first if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		  
		<XmlAttribute("Pk_RelacionamentosResultados")> _
		Public Property Pk_RelacionamentosResultados() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_RelacionamentosResultados)
			End Get
			Set
				SetColumnValue(Columns.Pk_RelacionamentosResultados, value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_NivelEnsino")> _
		Public Property Fk_NivelEnsino() As Integer
			Get
				' A null column reads as 0, so a stored 0 and a null look the same here. Use
				' Fk_NivelEnsinoHasValue to tell them apart.
				Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_NivelEnsino)
				If Not val.HasValue Then
					Return 0
				Else
					Return val.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Fk_NivelEnsino, Value)
			End Set
		End Property
		
		''' <summary>
		''' Getter reports whether the column is non-null. Setting False writes null. Setting True
		''' writes 0 only when the column is currently null and keeps any existing value, so if the
		''' column holds 7, setting True leaves 7 in place.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_NivelEnsinoHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_NivelEnsino) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_NivelEnsino)
                If Not value Then
                    SetColumnValue(Columns.Fk_NivelEnsino, Nothing)
                ElseIf value And (Not val.HasValue) Then
                    SetColumnValue(Columns.Fk_NivelEnsino, 0)
                End If
            End Set
        End Property
	
		  
		<XmlAttribute("Fk_Disciplinas")> _
		Public Property Fk_Disciplinas() As Integer
			Get
				' Same pattern as Fk_NivelEnsino: null reads as 0, and Fk_DisciplinasHasValue
				' tells a null apart from a stored 0.
				Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplinas)
				If Not val.HasValue Then
					Return 0
				Else
					Return val.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Fk_Disciplinas, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_DisciplinasHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplinas) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplinas)
                If Not value Then
                    SetColumnValue(Columns.Fk_Disciplinas, Nothing)
                ElseIf value And (Not val.HasValue) Then
                    SetColumnValue(Columns.Fk_Disciplinas, 0)
                End If
            End Set
        End Property
	
		  
		<XmlAttribute("SoUsaNivelDeEnsino")> _
		Public Property SoUsaNivelDeEnsino() As Boolean
			Get
				' A null column reads as False, so a null and a stored False are the same here.
				' SoUsaNivelDeEnsinoHasValue tells them apart.
				Dim val As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SoUsaNivelDeEnsino)
				If Not val.HasValue Then
					Return False
				Else
					Return val.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.SoUsaNivelDeEnsino, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property SoUsaNivelDeEnsinoHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SoUsaNivelDeEnsino) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SoUsaNivelDeEnsino)
                If Not value Then
                    SetColumnValue(Columns.SoUsaNivelDeEnsino, Nothing)
                ElseIf value And (Not val.HasValue) Then
                    ' Setting HasValue to True on a null column stores False, the same value the
                    ' getter already reported for null.
                    SetColumnValue(Columns.SoUsaNivelDeEnsino, False)
                End If
            End Set
        End Property
	
		  
		<XmlAttribute("AnoLectivo")> _
		Public Property AnoLectivo() As Integer
			Get
				' A null AnoLectivo reads as 0. Check AnoLectivoHasValue before treating 0 as a
				' real value.
				Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLectivo)
				If Not val.HasValue Then
					Return 0
				Else
					Return val.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.AnoLectivo, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnoLectivoHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLectivo) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLectivo)
                If Not value Then
                    SetColumnValue(Columns.AnoLectivo, Nothing)
                ElseIf value And (Not val.HasValue) Then
                    SetColumnValue(Columns.AnoLectivo, 0)
                End If
            End Set
        End Property
	
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim result As DateTime
				' A null CreatedOn reads as 1 January 1900. If that value is later passed back
				' through Update, the column stores that date instead of null.
				Dim val As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				If Not val.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = val.Value
				End If
				Return result
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, Value)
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
                Dim val As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And (Not val.HasValue) Then
                    ' Setting CreatedOnHasValue to True on a null column stores the same
                    ' 1900-01-01 value that the getter returns for null.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
	
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' String columns have no HasValue companion, so a null column comes back as
				' Nothing.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, Value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim result As DateTime
				' Same defaulting as CreatedOn: a null ModifiedOn reads as 1 January 1900.
				Dim val As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not val.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = val.Value
				End If
				Return result
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, Value)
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
                Dim val As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And (Not val.HasValue) Then
                    ' Stores the 1900-01-01 value only when the column is null, and leaves an
                    ' existing date untouched.
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
	
		  
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, Value)
			End Set
		End Property
		
		#End Region
		
	
		#Region "ForeignKey Properties"
		
		#End Region
		
		
		#Region "Utility Methods"
		
		''' <summary>
		''' Inserts a new row. Every parameter type is non-nullable, so this helper always writes a
		''' value into each column: 0, False or a date, never null. The new key is assigned by the
		''' database.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_NivelEnsino As Integer, ByVal varFk_Disciplinas As Integer, ByVal varSoUsaNivelDeEnsino As Boolean, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			Dim item As RelacionamentosResultado = New RelacionamentosResultado()
			item.Fk_NivelEnsino = varFk_NivelEnsino
			item.Fk_Disciplinas = varFk_Disciplinas
			item.SoUsaNivelDeEnsino = varSoUsaNivelDeEnsino
			item.AnoLectivo = varAnoLectivo
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			' Inside an ASP.NET request the web user's name is passed to Save. Outside a request,
			' the thread principal's name is used.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Updates without reading the row first. Every column is overwritten with the given
		''' values, so callers must pass the current values of any columns they do not mean to
		''' change.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_RelacionamentosResultados As Integer, ByVal varFk_NivelEnsino As Integer, ByVal varFk_Disciplinas As Integer, ByVal varSoUsaNivelDeEnsino As Boolean, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			Dim item As RelacionamentosResultado = New RelacionamentosResultado()
			item.Pk_RelacionamentosResultados = varPk_RelacionamentosResultados
			item.Fk_NivelEnsino = varFk_NivelEnsino
			item.Fk_Disciplinas = varFk_Disciplinas
			item.SoUsaNivelDeEnsino = varSoUsaNivelDeEnsino
			item.AnoLectivo = varAnoLectivo
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			' The constructor marked the object new. Clearing that flag makes Save update the row
			' with this primary key instead of inserting a new one.
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
        Public Shared ReadOnly Property Pk_RelacionamentosResultadosColumn() As TableSchema.TableColumn
            Get
                ' The index must stay in step with the order of Columns.Add in GetTableSchema.
                ' Index 0 is Pk_RelacionamentosResultados.
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_NivelEnsinoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_DisciplinasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property SoUsaNivelDeEnsinoColumn() As TableSchema.TableColumn
            Get
                ' Index 3 is SoUsaNivelDeEnsino, the fourth column added to the schema.
                Return Schema.Columns(3)
            End Get
        End Property
        
        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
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
                ' Index 8 is ModifiedBy, the last column added.
                Return Schema.Columns(8)
            End Get
        End Property
        
        #End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the column names used by the property accessors and LoadByParam. Each string must
		''' equal the matching ColumnName in GetTableSchema.
		''' </summary>
		Public Structure Columns
			 Dim x As integer
			 Public Shared Pk_RelacionamentosResultados As String = "Pk_RelacionamentosResultados"
			 Public Shared Fk_NivelEnsino As String = "Fk_NivelEnsino"
			 Public Shared Fk_Disciplinas As String = "Fk_Disciplinas"
			 Public Shared SoUsaNivelDeEnsino As String = "SoUsaNivelDeEnsino"
			 Public Shared AnoLectivo As String = "AnoLectivo"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
		End Structure
		#End Region
		
	End Class
End Namespace
