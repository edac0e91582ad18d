' Maps the dbo.E_Sector table to an active record. A shared schema describing eleven columns is
' built once and registered with the SubSonicProviderGallerex provider. Every constructor and the
' Schema property go through SetSQLProps, so the schema exists before any column is read or
' written. Instance properties read and write column values through the names in the Columns
' structure, and turn nulls in the Boolean and date columns into fixed defaults; companion
' HasValue properties show or set the null. The shared Insert and Update methods fill a fresh
' instance from their arguments and save it under the current user's name, and the typed column
' accessors return schema columns by position.
#Region "Uses statements"
Imports System
Imports System.Data
Imports System.Web
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities
Imports SubSonic.DataProviders

Imports System.ComponentModel

#End Region
Namespace LorroTix.DALSASE

    ''' <summary>
    ''' Active record class for the E_Sector table.
    ''' </summary>
    <Serializable()> _
	Public Class Sector
    Inherits ActiveRecord(Of Sector)
#Region ".ctors and Default Settings"
	
		''' <summary>
		''' Creates an unsaved record: the schema is ensured first, then the SetDefaults values are
		''' applied, and MarkNew flags the instance so that a later Save inserts rather than
		''' updates.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Another way to build a new record. When useDatabaseDefaults is True it applies
		''' ForceDefaults instead of SetDefaults; when it is False, neither defaulting call runs
		''' before MarkNew.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
	
			MarkNew()
		End Sub
		
		''' <summary>
		''' Wraps SetDefaults so that the constructors starting from defaults share one call.
		''' </summary>
		Private Sub InitSetDefaults()
		    SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by its primary key value. Defaults are set before LoadByKey, so
		''' the loaded values come after them; unlike the constructors for new records, MarkNew is
		''' not called.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' Loads the row whose named column equals columnValue; columnName is expected to be one of
		''' the Columns strings, such as Columns.DescricaoSector.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared and protected so that both the constructors and the static members can make sure
		''' the schema is built before they touch BaseSchema.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
#End Region
#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Builds the schema on first use, so static callers such as CreateQuery and the typed
        ''' column accessors work even before any Sector has been constructed.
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
        ''' Builds the E_Sector description only while the schema is not yet initialized, so
        ''' repeated constructor calls reuse one shared table. Columns are added in a fixed order
        ''' that the typed column accessors at the end of the class rely on by index.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("E_Sector", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"

                ' Primary key: a non-nullable, auto-incremented Int32, so new rows get their value
                ' from the database. MaxLength is 0 for every non-string column in this schema.
                Dim colvarPk_Sector As New TableSchema.TableColumn(schemaTable)
                colvarPk_Sector.ColumnName = "PK_Sector"
                colvarPk_Sector.DataType = DbType.Int32
                colvarPk_Sector.MaxLength = 0
                colvarPk_Sector.AutoIncrement = True
                colvarPk_Sector.IsNullable = False
                colvarPk_Sector.IsPrimaryKey = True
                colvarPk_Sector.IsForeignKey = False
                colvarPk_Sector.IsReadOnly = False

                schemaTable.Columns.Add(colvarPk_Sector)

                ' AnsiString columns hold non-Unicode text with a MaxLength limit: 50 here, 100
                ' for DescricaoSector and 20 for SubSector.
                Dim colvarAbreviaturaSector As New TableSchema.TableColumn(schemaTable)
                colvarAbreviaturaSector.ColumnName = "AbreviaturaSector"
                colvarAbreviaturaSector.DataType = DbType.AnsiString
                colvarAbreviaturaSector.MaxLength = 50
                colvarAbreviaturaSector.AutoIncrement = False
                colvarAbreviaturaSector.IsNullable = True
                colvarAbreviaturaSector.IsPrimaryKey = False
                colvarAbreviaturaSector.IsForeignKey = False
                colvarAbreviaturaSector.IsReadOnly = False

                schemaTable.Columns.Add(colvarAbreviaturaSector)

                Dim colvarDescricaoSector As New TableSchema.TableColumn(schemaTable)
                colvarDescricaoSector.ColumnName = "DescricaoSector"
                colvarDescricaoSector.DataType = DbType.AnsiString
                colvarDescricaoSector.MaxLength = 100
                colvarDescricaoSector.AutoIncrement = False
                colvarDescricaoSector.IsNullable = True
                colvarDescricaoSector.IsPrimaryKey = False
                colvarDescricaoSector.IsForeignKey = False
                colvarDescricaoSector.IsReadOnly = False

                schemaTable.Columns.Add(colvarDescricaoSector)

                Dim colvarTipoSector As New TableSchema.TableColumn(schemaTable)
                colvarTipoSector.ColumnName = "TipoSector"
                colvarTipoSector.DataType = DbType.AnsiString
                colvarTipoSector.MaxLength = 50
                colvarTipoSector.AutoIncrement = False
                colvarTipoSector.IsNullable = True
                colvarTipoSector.IsPrimaryKey = False
                colvarTipoSector.IsForeignKey = False
                colvarTipoSector.IsReadOnly = False

                schemaTable.Columns.Add(colvarTipoSector)

                Dim colvarGrupoSector As New TableSchema.TableColumn(schemaTable)
                colvarGrupoSector.ColumnName = "GrupoSector"
                colvarGrupoSector.DataType = DbType.AnsiString
                colvarGrupoSector.MaxLength = 50
                colvarGrupoSector.AutoIncrement = False
                colvarGrupoSector.IsNullable = True
                colvarGrupoSector.IsPrimaryKey = False
                colvarGrupoSector.IsForeignKey = False
                colvarGrupoSector.IsReadOnly = False

                schemaTable.Columns.Add(colvarGrupoSector)

                ' SectorActivo is a nullable Boolean, which is why its property below needs a
                ' companion HasValue property to express null.
                Dim colvarSectorActivo As New TableSchema.TableColumn(schemaTable)
                colvarSectorActivo.ColumnName = "SectorActivo"
                colvarSectorActivo.DataType = DbType.Boolean
                colvarSectorActivo.MaxLength = 0
                colvarSectorActivo.AutoIncrement = False
                colvarSectorActivo.IsNullable = True
                colvarSectorActivo.IsPrimaryKey = False
                colvarSectorActivo.IsForeignKey = False
                colvarSectorActivo.IsReadOnly = False

                schemaTable.Columns.Add(colvarSectorActivo)

                ' All four audit columns (CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) are
                ' nullable; the two dates are exposed through properties that substitute a default
                ' for null.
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

                ' SubSector is the last column added, at index 10, which SubSectorColumn reads by
                ' position.
                Dim colvarSubSector As New TableSchema.TableColumn(schemaTable)
                colvarSubSector.ColumnName = "SubSector"
                colvarSubSector.DataType = DbType.AnsiString
                colvarSubSector.MaxLength = 20
                colvarSubSector.AutoIncrement = False
                colvarSubSector.IsNullable = True
                colvarSubSector.IsPrimaryKey = False
                colvarSubSector.IsForeignKey = False
                colvarSubSector.IsReadOnly = False

                schemaTable.Columns.Add(colvarSubSector)

                ' Assigning BaseSchema marks the schema as built for later calls; this happens
                ' only after every column has been added.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("E_Sector", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Starts a SubSonic Query against E_Sector; reading Schema builds the table description
        ''' first if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region
#Region "Props"
        ''' <summary>
        ''' The property and its Columns field are spelled Pk_Sector, but the schema column is
        ''' PK_Sector; the Columns string carries the database spelling used for lookups.
        ''' </summary>
        <XmlAttribute("Pk_Sector")> _
		Public Property Pk_Sector As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_Sector)
			End Get
			Set
				SetColumnValue(Columns.Pk_Sector, value)
			End Set
		End Property
		
		''' <summary>
		''' Reads and writes the value by its Columns name; the other string properties in this
		''' class follow the same pattern.
		''' </summary>
		<XmlAttribute("AbreviaturaSector")> _
		Public Property AbreviaturaSector As String
			Get
				Return GetColumnValue(Of String)(Columns.AbreviaturaSector)
			End Get
			Set
				SetColumnValue(Columns.AbreviaturaSector, value)
			End Set
		End Property
		
		<XmlAttribute("DescricaoSector")> _
		Public Property DescricaoSector As String
			Get
				Return GetColumnValue(Of String)(Columns.DescricaoSector)
			End Get
			Set
				SetColumnValue(Columns.DescricaoSector, value)
			End Set
		End Property
		
		<XmlAttribute("TipoSector")> _
		Public Property TipoSector As String
			Get
				Return GetColumnValue(Of String)(Columns.TipoSector)
			End Get
			Set
				SetColumnValue(Columns.TipoSector, value)
			End Set
		End Property
		
		<XmlAttribute("GrupoSector")> _
		Public Property GrupoSector As String
			Get
				Return GetColumnValue(Of String)(Columns.GrupoSector)
			End Get
			Set
				SetColumnValue(Columns.GrupoSector, value)
			End Set
		End Property
		
		<XmlAttribute("SectorActivo")> _
		Public Property SectorActivo As Boolean
			Get
				' A null SectorActivo reads as False, so False here can mean either a stored False
				' or no value; SectorActivoHasValue tells the two apart.
				Dim n As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.SectorActivo)
					If Not n.HasValue Then
						Return False
					Else
						Return n.Value
					End If
			End Get
			Set
				' The value is a non-nullable Boolean, so this setter cannot store null; clearing
				' the column goes through SectorActivoHasValue.
				SetColumnValue(Columns.SectorActivo, value)
			End Set
		End Property
		
		''' <summary>
		''' Left out of XML serialization. It reports whether SectorActivo holds a value and lets
		''' callers clear it.
		''' </summary>
		<XmlIgnore()> _
		Public Property SectorActivoHasValue() As Boolean
			Get 
				Return GetColumnValue(Of Nullable(Of Boolean))(Columns.SectorActivo).HasValue
			End Get
			Set(ByVal value As Boolean)
			   Dim n As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.SectorActivo)
			   ' Setting False writes null. Setting True on a null column stores False: null
			   ' becomes False, and afterwards SectorActivo reads False while HasValue reads True.
			   ' Setting True on a column that already holds True leaves it True.
			   If Not(value) Then
			      SetColumnValue(Columns.SectorActivo, Nothing)
			   ElseIf value And Not n.HasValue Then
			      SetColumnValue(Columns.SectorActivo, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				' A null date reads as 1900-01-01 instead of failing, so a stored 1900-01-01 and a
				' null look the same here unless CreatedOnHasValue is checked.
				Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
					If Not d.HasValue Then
						Return New DateTime(1900, 1, 1) 
					Else
						Return d.Value
					End If
			End Get
			Set
				' Reading a null CreatedOn and assigning it back stores 1900-01-01, turning the
				' null into a real date; check CreatedOnHasValue before copying values between
				' records.
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get 
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
			   ' Same rules as SectorActivoHasValue. False clears CreatedOn to null, True on a
			   ' null column stores the 1900-01-01 default, and True on a date that is already set
			   ' keeps that date.
			   Dim n As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			   If Not(value) Then
			      SetColumnValue(Columns.CreatedOn, Nothing)
			   ElseIf value And Not n.HasValue Then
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
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				' Null handling matches CreatedOn: a null reads as 1900-01-01.
				Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
					If Not d.HasValue Then
						Return New DateTime(1900, 1, 1) 
					Else
						Return d.Value
					End If
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get 
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
			   ' False clears ModifiedOn to null, and True fills a null with 1900-01-01 while
			   ' leaving an existing date as it is.
			   Dim n As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			   If Not(value) Then
			      SetColumnValue(Columns.ModifiedOn, Nothing)
			   ElseIf value And Not n.HasValue Then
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
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		<XmlAttribute("SubSector")> _
		Public Property SubSector As String
			Get
				Return GetColumnValue(Of String)(Columns.SubSector)
			End Get
			Set
				SetColumnValue(Columns.SubSector, value)
			End Set
		End Property
		
#End Region
	
	' no foreign key tables defined (0)
	
#Region "Columns Struct"
	''' <summary>
	''' Column-name strings used as keys by GetColumnValue, SetColumnValue and LoadByParam; each
	''' must match a ColumnName given in GetTableSchema.
	''' </summary>
	Public Structure Columns
		 
		Public x As Integer
		''' <summary>
		''' Holds the database spelling PK_Sector, not the property's spelling.
		''' </summary>
		Public Shared Pk_Sector As String = "PK_Sector"
        Public Shared AbreviaturaSector As String = "AbreviaturaSector"
        Public Shared DescricaoSector As String = "DescricaoSector"
        Public Shared TipoSector As String = "TipoSector"
        Public Shared GrupoSector As String = "GrupoSector"
        Public Shared SectorActivo As String = "SectorActivo"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared SubSector As String = "SubSector"

    End Structure

#End Region
	
    '''<summary>
    '''  Inserts a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Insert(ByVal varAbreviaturaSector As String, ByVal varDescricaoSector As String, ByVal varTipoSector As String, ByVal varGrupoSector As String, ByVal varSectorActivo As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varSubSector As String)
        ' The parameterless constructor marks the item as new, so Save below inserts a row and the
        ' database assigns PK_Sector; for that reason no key argument is taken.
        Dim item As New Sector()

        item.AbreviaturaSector = varAbreviaturaSector

        item.DescricaoSector = varDescricaoSector

        item.TipoSector = varTipoSector

        item.GrupoSector = varGrupoSector

        ' The Boolean and DateTime arguments are not nullable, so this method writes values, never
        ' nulls, to SectorActivo, CreatedOn and ModifiedOn.
        item.SectorActivo = varSectorActivo

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.SubSector = varSubSector

        ' When running inside an ASP.NET request, the request user's name is passed to Save;
        ' otherwise the current thread principal's name is used.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    '''<summary>
    '''  Updates a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Update(ByVal varPk_Sector As Integer, ByVal varAbreviaturaSector As String, ByVal varDescricaoSector As String, ByVal varTipoSector As String, ByVal varGrupoSector As String, ByVal varSectorActivo As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varSubSector As String)
        ' Builds the row from the arguments instead of loading it first, so every column, the
        ' audit columns included, is set from these parameters.
        Dim item As New Sector()

        ' The key argument picks the row that the update targets.
        item.Pk_Sector = varPk_Sector

        item.AbreviaturaSector = varAbreviaturaSector

        item.DescricaoSector = varDescricaoSector

        item.TipoSector = varTipoSector

        item.GrupoSector = varGrupoSector

        item.SectorActivo = varSectorActivo

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.SubSector = varSubSector

        ' Overrides the MarkNew done by the constructor, so Save updates the row with varPk_Sector
        ' instead of inserting a new one.
        item.IsNew = False

        ' Same choice of user name as in Insert.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    #Region "Typed Columns"

        ''' <summary>
        ''' The typed accessors return schema columns by position, from 0 for PK_Sector to 10 for
        ''' SubSector, matching the Add order in GetTableSchema; reordering those adds would make
        ''' these accessors return different columns.
        ''' </summary>
        Public Shared ReadOnly Property Pk_SectorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        
        Public Shared ReadOnly Property AbreviaturaSectorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property DescricaoSectorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property TipoSectorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        Public Shared ReadOnly Property GrupoSectorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        Public Shared ReadOnly Property SectorActivoColumn() As TableSchema.TableColumn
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
        
        Public Shared ReadOnly Property SubSectorColumn() As TableSchema.TableColumn
            Get
                ' Index 10 is the last of the eleven columns.
                Return Schema.Columns(10)
            End Get
        End Property
        
    #End Region

End Class

End Namespace
