' Maps the D_LOG table of the dbo schema onto SubSonic ActiveRecord objects, and adds a typed list
' class whose Filter trims loaded items in memory. Every D_Log constructor first calls
' SetSQLProps, which builds the column schema once, stores it in BaseSchema and registers it with
' the SubSonicProviderGalmelioPessoal provider. The property accessors, CreateQuery and the column
' accessors all read that same shared schema. Typed properties read and write through
' GetColumnValue and SetColumnValue, keyed by the names in Columns; nulls read back as fixed
' defaults, while the HasValue properties expose and control real nulls. The shared Insert and
' Update methods fill a fresh instance from their arguments and save it under the current web or
' thread user name.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the D_LogCtrAcessoEnvioSIGA class.
''' </summary>
<Serializable()> _
Public Class D_LogCtrAcessoEnvioSIGACollection
    Inherits ActiveList(Of D_LogCtrAcessoEnvioSIGA, D_LogCtrAcessoEnvioSIGACollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Removes from this list, in place, every loaded item that fails an Equals condition in the
    ''' list's wheres, and returns the same list rather than a copy. The property is looked up by
    ''' the where's column name, ignoring case. Comparisons other than Equals never cause a removal.
    ''' </summary>
    Public Function Filter() As D_LogCtrAcessoEnvioSIGACollection
        ' Walks from the last index down so that removing an item does not shift positions still
        ' to be visited; e.g. with 3 items, removing index 2 leaves indexes 0 and 1 unchanged.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As D_LogCtrAcessoEnvioSIGA = Me(i)
            For Each col As SubSonic.Where In Me.wheres
                ' Reset for each where; a single failing condition is enough to drop the item.
                Dim remove As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim value As Object = pi.GetValue(item, Nothing)
                    Select Case col.Comparison
                    Case SubSonic.Comparison.Equals
                        ' Object.Equals handles Nothing on either side, so a null column matches
                        ' only a Nothing parameter. It also compares by runtime type, so a boxed
                        ' Integer 5 does not equal a boxed Long 5.
                        If Not Object.Equals(value, col.ParameterValue) Then
                            remove = True
                        End If
                        Exit Select
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Leaves the where loop once the item is gone, so later conditions are not
                    ' tested against an item that has already been removed.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
	''' <summary>
	''' This is an ActiveRecord class which wraps the D_LOG table.
	''' </summary>
	<Serializable()> _
	Public Class D_Log
		Inherits ActiveRecord(Of D_Log)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved row. The schema is ensured first, SetDefaults then applies defaults,
		''' and MarkNew flags the row for insert on Save.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this one skips SetDefaults. ForceDefaults runs
		''' only when useDatabaseDefaults is True; otherwise the row starts with neither kind of
		''' default.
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
		''' Loads an existing row by primary key value. The schema must exist before LoadByKey runs,
		''' hence SetSQLProps first.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row whose columnName column equals columnValue through LoadByParam; the
		''' expected names are those listed in Columns.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared so that the Schema property can trigger schema setup without an instance.
		''' </summary>
		Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema lazily on first access, so static callers such as CreateQuery and the
		''' column accessors work before any D_Log has been constructed.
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
			' This guard makes the build happen once per type; later constructors reuse the shared
			' schema instead of rebuilding and re-registering it.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("D_LOG", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

				'columns

                Dim colvarPk_Log As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Columns are added in a fixed order, from PK_LOG at index 0 to ModifiedBy at
                ' index 8. The column accessor properties depend on this order, so inserting or
                ' reordering columns here shifts their indexes.
                colvarPk_Log.ColumnName = "PK_LOG"
                colvarPk_Log.DataType = DbType.Int32
                colvarPk_Log.MaxLength = 0
                ' Identity key assigned by the database, which is why Insert never sets Pk_Log.
                colvarPk_Log.AutoIncrement = True
                colvarPk_Log.IsNullable = False
                colvarPk_Log.IsPrimaryKey = True
                colvarPk_Log.IsForeignKey = False
                colvarPk_Log.IsReadOnly = False

                schema.Columns.Add(colvarPk_Log)

				Dim colvarAnoEconomico As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAnoEconomico.ColumnName = "AnoEconomico"
				colvarAnoEconomico.DataType = DbType.Int32
				colvarAnoEconomico.MaxLength = 0
				colvarAnoEconomico.AutoIncrement = False
				colvarAnoEconomico.IsNullable = True
				colvarAnoEconomico.IsPrimaryKey = False
				colvarAnoEconomico.IsForeignKey = False
				colvarAnoEconomico.IsReadOnly = False
				
				schema.Columns.Add(colvarAnoEconomico)
				
				Dim colvarTipoLOG As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTipoLOG.ColumnName = "TipoLOG"
				colvarTipoLOG.DataType = DbType.AnsiString
				colvarTipoLOG.MaxLength = 255
				colvarTipoLOG.AutoIncrement = False
				colvarTipoLOG.IsNullable = True
				colvarTipoLOG.IsPrimaryKey = False
				colvarTipoLOG.IsForeignKey = False
				colvarTipoLOG.IsReadOnly = False
				
				schema.Columns.Add(colvarTipoLOG)
				
				Dim colvarRegistoLOG As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarRegistoLOG.ColumnName = "RegistoLOG"
				colvarRegistoLOG.DataType = DbType.AnsiString
				' Allows up to 7000 ANSI characters, far more than the 255 used for the other
				' string columns.
				colvarRegistoLOG.MaxLength = 7000
				colvarRegistoLOG.AutoIncrement = False
				colvarRegistoLOG.IsNullable = True
				colvarRegistoLOG.IsPrimaryKey = False
				colvarRegistoLOG.IsForeignKey = False
				colvarRegistoLOG.IsReadOnly = False
				
				schema.Columns.Add(colvarRegistoLOG)
				
				Dim colvarAnexoLOG As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAnexoLOG.ColumnName = "AnexoLOG"
				colvarAnexoLOG.DataType = DbType.Binary
				' Equal to Integer.MaxValue, marking an effectively unbounded binary column.
				colvarAnexoLOG.MaxLength = 2147483647
				colvarAnexoLOG.AutoIncrement = False
				colvarAnexoLOG.IsNullable = True
				colvarAnexoLOG.IsPrimaryKey = False
				colvarAnexoLOG.IsForeignKey = False
				colvarAnexoLOG.IsReadOnly = False
				
				schema.Columns.Add(colvarAnexoLOG)
				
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
				colvarCreatedBy.MaxLength = 255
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
				colvarModifiedBy.MaxLength = 255
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
				schema.Columns.Add(colvarModifiedBy)
				
				' BaseSchema is what the Schema property returns. Registering with the provider
				' lets queries against D_LOG resolve this schema by name.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("D_LOG", schema)
			End If
		End Sub
		

		
		''' <summary>
		''' Starts a query against D_LOG. Going through Schema ensures the schema is built even when
		''' no instance exists.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		
		<XmlAttribute("Pk_Log")> _
		Public Property Pk_Log() As Integer
			Get
                ' Read as a non-nullable Integer; the schema declares the key column non-nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_Log)
			End Get
			Set
                SetColumnValue(Columns.Pk_Log, Value)
			End Set
		End Property
		
		<XmlAttribute("AnoEconomico")> _
		Public Property AnoEconomico As Integer
			Get
			    ' A null AnoEconomico reads as 0, so this getter cannot tell null from a stored 0;
			    ' AnoEconomicoHasValue makes that distinction.
			    Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEconomico)
			    If Not result.HasValue Then
			        Return 0
			    Else
			        Return result.Value
			    End If
            End Get
			Set
				SetColumnValue(Columns.AnoEconomico, Value)
			End Set
        End Property

        ''' <summary>
        ''' Determine if the AnoEconomico has a value assigned.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoEconomicoHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEconomico) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Setting False writes a real null. Setting True fills a null with 0 but leaves an
                ' existing value untouched; e.g. 2015 stays 2015.
                Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEconomico)
                If Not value Then
                    SetColumnValue(Columns.AnoEconomico, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.AnoEconomico, 0)
                End If
            End Set
        End Property

		<XmlAttribute("TipoLOG")> _
		Public Property TipoLOG As String
			Get
				Return GetColumnValue(Of String)(Columns.TipoLOG)
			End Get
			Set
				SetColumnValue(Columns.TipoLOG, Value)
			End Set
		End Property
		
		<XmlAttribute("RegistoLOG")> _
		Public Property RegistoLOG As String
			Get
				Return GetColumnValue(Of String)(Columns.RegistoLOG)
			End Get
			Set
				SetColumnValue(Columns.RegistoLOG, Value)
			End Set
		End Property
		
		<XmlAttribute("AnexoLOG")> _
		Public Property AnexoLOG As Byte()
			Get
				Return GetColumnValue(Of Byte())(Columns.AnexoLOG)
			End Get
			Set
                SetColumnValue(Columns.AnexoLOG, Value)
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
			    Dim result As DateTime
			    ' A null date reads as 1 January 1900, which cannot be told apart from a stored
			    ' 1900-01-01; CreatedOnHasValue reports the real null state.
			    Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			    If Not stored.HasValue Then
			        result = New DateTime(1900, 1, 1)
			    Else
			        result = stored.Value
			    End If
			    Return result
            End Get
			Set
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
        End Property

        ''' <summary>
        ''' Determine if the CreatedOn has a value assigned.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Same rules as AnoEconomicoHasValue, with 1 January 1900 as the fill value, so
                ' reading CreatedOn after setting True gives the same date as reading a null.
                Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, Value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
			    Dim result As DateTime
			    ' Same null-to-1900 mapping as CreatedOn; check ModifiedOnHasValue to detect a
			    ' real null.
			    Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			    If Not stored.HasValue Then
			        result = New DateTime(1900, 1, 1)
			    Else
			        result = stored.Value
			    End If
			    Return result
            End Get
			Set
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
        End Property

        ''' <summary>
        ''' Determine if the ModifiedOn has a value assigned.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' False stores null; True stores 1 January 1900 only when the column is currently
                ' null.
                Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, Value)
			End Set
		End Property
		
		#End Region
		
        #Region "Columns Struct"
        ''' <summary>
        ''' Column-name strings used as keys by the properties and by Insert and Update. Each must
        ''' match, in spelling, the ColumnName set in GetTableSchema.
        ''' </summary>
        Public Structure Columns

             Public Shared Pk_Log As String = "PK_LOG"

            ''' <summary>
            ''' A Visual Basic structure needs at least one instance member, and shared fields do
            ''' not count; this field satisfies that rule.
            ''' </summary>
            Dim x As Integer
		
			 Public Shared AnoEconomico As String = "AnoEconomico"
			 Public Shared TipoLOG As String = "TipoLOG"
			 Public Shared RegistoLOG As String = "RegistoLOG"
			 Public Shared AnexoLOG As String = "AnexoLOG"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
		End Structure
		#End Region
					
		#Region "Shared Query Methods"
		
		''' <summary>
		''' Writes a new row from the arguments, with Pk_Log left to the identity column. Because
		''' the parameters are non-nullable Integer and DateTime, this path cannot store null for
		''' AnoEconomico, CreatedOn or ModifiedOn.
		''' </summary>
		Public Shared Sub Insert(ByVal varAnoEconomico As Integer,ByVal varTipoLOG As String,ByVal varRegistoLOG As String,ByVal varAnexoLOG As Byte(),ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String)
			Dim item As New D_Log
			
			item.AnoEconomico = varAnoEconomico
			item.TipoLOG = varTipoLOG
			item.RegistoLOG = varRegistoLOG
			item.AnexoLOG = varAnexoLOG
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
	
			' Outside a web request HttpContext.Current is Nothing, so the thread principal's name
			' is passed to Save instead.
			If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub
		
		Public Shared Sub Update(ByVal varPk_Log As Integer,ByVal varAnoEconomico As Integer,ByVal varTipoLOG As String,ByVal varRegistoLOG As String,ByVal varAnexoLOG As Byte(),ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String)
			' Builds a detached instance rather than loading the existing row, so every column is
			' overwritten from the arguments, with no earlier values kept.
			Dim item As New D_Log
						
			item.Pk_Log = varPk_Log
			item.AnoEconomico = varAnoEconomico
			item.TipoLOG = varTipoLOG
			item.RegistoLOG = varRegistoLOG
			item.AnexoLOG = varAnexoLOG
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
	
			' The constructor marked the item as new. Clearing IsNew makes Save treat it as an
			' existing row identified by Pk_Log instead of inserting it.
			item.IsNew = false
			If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub
		
		#End Region
		
		#Region "Columns Accessor"
		
		''' <summary>
		''' Index 0 matches the order in which GetTableSchema added the columns; each accessor below
		''' uses the next index in that order.
		''' </summary>
		Public Shared ReadOnly Property Pk_LogColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

		Public Shared ReadOnly Property AnoEconomicoColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property TipoLOGColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property RegistoLOGColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnexoLOGColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
			Get
				' Index 8 is the last column added, ModifiedBy.
				Return Schema.Columns(8)
			End Get
		End Property
		
		#End Region	
	End Class
End Namespace
