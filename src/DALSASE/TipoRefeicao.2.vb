' Maps the R_TipoRefeicao table of the dbo schema to an ActiveRecord class. Each instance holds
' one row's values, read and written through typed properties that call GetColumnValue and
' SetColumnValue with names from the nested Columns structure. Every constructor first runs
' SetSQLProps, which builds the table schema once and registers it with the
' SubSonicProviderGallerex provider, so defaults, loads and queries all see the same column set.
' Nullable value columns are exposed as a non-nullable value plus a paired HasValue flag. The
' shared Insert and Update methods fill a fresh record from their arguments and save it under the
' current web or thread user's name.
Option Explicit On 
Option Strict On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the R_TipoRefeicao table.
    ''' </summary>
    <Serializable()> _
    Public Class TipoRefeicao
        Inherits ActiveRecord(Of TipoRefeicao)
        #Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record. The schema is ensured first, then SetDefaults fills the
        ''' initial column values, and MarkNew makes a later Save insert rather than update.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
		
        ''' <summary>
        ''' Unlike the parameterless constructor, this one skips SetDefaults. When
        ''' useDatabaseDefaults is True it calls ForceDefaults instead; when it is False the columns
        ''' get neither default step before MarkNew.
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
        ''' Defaults are applied first and LoadByKey then runs on the record using keyID as the
        ''' PK_TipoRefeicao value. MarkNew is not called here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName is passed to LoadByParam unchanged, so it is one of the database names held
        ''' in the Columns structure, such as "FK_Escola", rather than a property name.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' This is Shared so the Schema property and the constructors can both reach it. It only
        ''' delegates to GetTableSchema, which returns at once after the first build.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        #End Region

        #Region "Schema and Query Accessors"

        ''' <summary>
        ''' Builds the schema lazily while BaseSchema is still Nothing, so shared accessors such as
        ''' the typed Column properties and CreateQuery work before any instance is constructed.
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
            ' The guard lets the build and the provider registration below run only while
            ' IsSchemaInitialized is False; later calls do nothing.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table
                ' The table is bound to the SubSonicProviderGallerex provider, the same name used
                ' at the end when the schema is registered for later queries.
                schemaTable = New TableSchema.Table("R_TipoRefeicao", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                schemaTable.Columns = New TableSchema.TableColumnCollection
                schemaTable.SchemaName = "dbo"
                'columns
                
                Dim colvarPkTipoRefeicao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' Columns are added in a fixed order, with PK_TipoRefeicao at index 0 and
                ' FK_ProgramaExterno at index 8. The typed Column properties read Schema.Columns
                ' by these positions, so inserting or reordering an Add shifts what they return.
                colvarPkTipoRefeicao.ColumnName = "PK_TipoRefeicao"
                colvarPkTipoRefeicao.DataType = DbType.Int32
                colvarPkTipoRefeicao.MaxLength = 0
                ' AutoIncrement together with IsPrimaryKey marks the key as generated by the
                ' database, which is why Insert never assigns Pk_TipoRefeicao.
                colvarPkTipoRefeicao.AutoIncrement = True
                colvarPkTipoRefeicao.IsNullable = False
                colvarPkTipoRefeicao.IsPrimaryKey = True
                colvarPkTipoRefeicao.IsForeignKey = False
                colvarPkTipoRefeicao.IsReadOnly = False
                schemaTable.Columns.Add(colvarPkTipoRefeicao)
                
                Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkEscola.ColumnName = "FK_Escola"
                colvarFkEscola.DataType = DbType.Int32
                colvarFkEscola.MaxLength = 0
                colvarFkEscola.AutoIncrement = False
                ' This column and the ones after it are nullable, which is why the getters read
                ' them as Integer?, Boolean? or DateTime? before substituting a placeholder.
                colvarFkEscola.IsNullable = True
                colvarFkEscola.IsPrimaryKey = False
                colvarFkEscola.IsForeignKey = False
                colvarFkEscola.IsReadOnly = False
                schemaTable.Columns.Add(colvarFkEscola)
                
                Dim colvarNomeTipoRefeicao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNomeTipoRefeicao.ColumnName = "NomeTipoRefeicao"
                colvarNomeTipoRefeicao.DataType = DbType.AnsiString
                ' MaxLength is the AnsiString size: 255 here and 50 for CreatedBy, ModifiedBy and
                ' FK_ProgramaExterno. Fixed-size types use 0.
                colvarNomeTipoRefeicao.MaxLength = 255
                colvarNomeTipoRefeicao.AutoIncrement = False
                colvarNomeTipoRefeicao.IsNullable = True
                colvarNomeTipoRefeicao.IsPrimaryKey = False
                colvarNomeTipoRefeicao.IsForeignKey = False
                colvarNomeTipoRefeicao.IsReadOnly = False
                schemaTable.Columns.Add(colvarNomeTipoRefeicao)
                
                Dim colvarRefeicaoActiva As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarRefeicaoActiva.ColumnName = "RefeicaoActiva"
                colvarRefeicaoActiva.DataType = DbType.Boolean
                colvarRefeicaoActiva.MaxLength = 0
                colvarRefeicaoActiva.AutoIncrement = False
                colvarRefeicaoActiva.IsNullable = True
                colvarRefeicaoActiva.IsPrimaryKey = False
                colvarRefeicaoActiva.IsForeignKey = False
                colvarRefeicaoActiva.IsReadOnly = False
                schemaTable.Columns.Add(colvarRefeicaoActiva)
                
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedOn)
                
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedBy)
                
                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedOn)
                
                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedBy)
                
                Dim colvarFkProgramaExterno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkProgramaExterno.ColumnName = "FK_ProgramaExterno"
                colvarFkProgramaExterno.DataType = DbType.AnsiString
                colvarFkProgramaExterno.MaxLength = 50
                colvarFkProgramaExterno.AutoIncrement = False
                colvarFkProgramaExterno.IsNullable = True
                colvarFkProgramaExterno.IsPrimaryKey = False
                colvarFkProgramaExterno.IsForeignKey = False
                colvarFkProgramaExterno.IsReadOnly = False
                schemaTable.Columns.Add(colvarFkProgramaExterno)
                
                ' BaseSchema is assigned before registration, so from here on the Schema property
                ' returns the finished table.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("R_TipoRefeicao", schemaTable)
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a new Query over this table. Reading Schema builds the schema first if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
        
        #End Region
        	
        #Region "Props"
          
        ''' <summary>
        ''' The key column is not nullable, so it is read directly as Integer with no HasValue
        ''' companion.
        ''' </summary>
        <XmlAttribute("Pk_TipoRefeicao")> _
        Public Property Pk_TipoRefeicao() As Integer
          Get
            Return GetColumnValue(Of Integer)(Columns.Pk_TipoRefeicao)
          End Get
          Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_TipoRefeicao, value)
          End Set
        End Property
          
        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola() As Integer
          Get
            ' When FK_Escola is null, returnValue keeps Integer's default of 0, so a stored 0
            ' cannot be told apart from a missing value. Fk_EscolaHasValue makes that distinction.
            Dim returnValue As Integer
            Dim tmpValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            If Not (tmpValue Is Nothing) Then
            	returnValue = tmpValue.Value
            End If
            Return returnValue
          End Get
          Set(ByVal value As Integer)
            ' This setter always stores a value, so it cannot clear the column. Setting
            ' Fk_EscolaHasValue to False does that.
            SetColumnValue(Columns.Fk_Escola, value)
          End Set
        End Property
        ''' <summary>
        ''' Setting False stores Nothing. Setting True stores 0 only when the column is currently
        ''' null. For example, a null FK_Escola reads as 0 with HasValue False; after HasValue =
        ''' True it still reads 0, but HasValue is True and a save writes 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() as Boolean
          Get
            If (Not GetColumnValue(Of Integer?)(Columns.Fk_Escola) Is Nothing) Then
          	Return True
          Else
          	Return False
          End If
          End Get
          Set(ByVal Value as Boolean)
            Dim tmpValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            If Not Value Then
              SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf (Value) AndAlso (Not tmpValue.HasValue) Then
              ' Value is necessarily True on this branch. The tmpValue check keeps an existing
              ' value, such as 7, from being reset to 0.
              SetColumnValue(Columns.Fk_Escola, 0)
            End If
          End Set
        End Property
          
        <XmlAttribute("NomeTipoRefeicao")> _
        Public Property NomeTipoRefeicao() As String
          Get
            ' String columns are returned as GetColumnValue gives them, with no placeholder
            ' substituted, unlike the nullable value-type columns.
            Return GetColumnValue(Of String)(Columns.NomeTipoRefeicao)
          End Get
          Set(ByVal value As String)
            SetColumnValue(Columns.NomeTipoRefeicao, value)
          End Set
        End Property
          
        <XmlAttribute("RefeicaoActiva")> _
        Public Property RefeicaoActiva() As Boolean
          Get
            ' A null RefeicaoActiva reads as False, the same as a stored False.
            ' RefeicaoActivaHasValue distinguishes the two cases.
            Dim returnValue As Boolean
            Dim tmpValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.RefeicaoActiva)
            If Not (tmpValue Is Nothing) Then
            	returnValue = tmpValue.Value
            End If
            Return returnValue
          End Get
          Set(ByVal value As Boolean)
            SetColumnValue(Columns.RefeicaoActiva, value)
          End Set
        End Property
        ''' <summary>
        ''' Follows the same pattern as Fk_EscolaHasValue, with False as the value written when a
        ''' null column is switched to having a value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property RefeicaoActivaHasValue() as Boolean
          Get
            If (Not GetColumnValue(Of Boolean?)(Columns.RefeicaoActiva) Is Nothing) Then
          	Return True
          Else
          	Return False
          End If
          End Get
          Set(ByVal Value as Boolean)
            Dim tmpValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.RefeicaoActiva)
            If Not Value Then
              SetColumnValue(Columns.RefeicaoActiva, Nothing)
            ElseIf (Value) AndAlso (Not tmpValue.HasValue) Then
              SetColumnValue(Columns.RefeicaoActiva, False)
            End If
          End Set
        End Property
          
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
          Get
            ' A null CreatedOn is replaced by a fixed sentinel DateTime built here rather than by
            ' DateTime's default. A comparison with DateTime.MinValue will therefore not detect a
            ' missing value; check CreatedOnHasValue instead.
            Dim returnValue As DateTime
            Dim tmpValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If tmpValue Is Nothing Then
              returnValue = New DateTime(1900,1,1)
            Else
              returnValue = tmpValue.Value
            End If
            Return returnValue
          End Get
          Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
          End Set
        End Property
        ''' <summary>
        ''' Setting True on a null column writes the same sentinel the getter returns. CreatedOn
        ''' reads the same before and after; only HasValue and the saved row change.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() as Boolean
          Get
            If Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
          	Return True
          Else
          	Return False
          End If
          End Get
          Set(ByVal Value as Boolean)
            Dim tmpValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not Value Then
          		SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf (Value) AndAlso (Not tmpValue.HasValue) Then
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
            ' Behaves like CreatedOn: null is reported as the same sentinel DateTime, and
            ' ModifiedOnHasValue is the way to detect it.
            Dim returnValue As DateTime
            Dim tmpValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If tmpValue Is Nothing Then
              returnValue = New DateTime(1900,1,1)
            Else
              returnValue = tmpValue.Value
            End If
            Return returnValue
          End Get
          Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
          End Set
        End Property
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() as Boolean
          Get
            If Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
          	Return True
          Else
          	Return False
          End If
          End Get
          Set(ByVal Value as Boolean)
            Dim tmpValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not Value Then
          		SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf (Value) AndAlso (Not tmpValue.HasValue) Then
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
          
        <XmlAttribute("Fk_ProgramaExterno")> _
        Public Property Fk_ProgramaExterno() As String
          Get
            Return GetColumnValue(Of String)(Columns.Fk_ProgramaExterno)
          End Get
          Set(ByVal value As String)
            SetColumnValue(Columns.Fk_ProgramaExterno, value)
          End Set
        End Property
          
      #End Region
      
        #Region "PrimaryKey Methods"		
        #End Region

        #Region "Typed Columns"

        Public Shared ReadOnly Property Pk_TipoRefeicaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property NomeTipoRefeicaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property RefeicaoActivaColumn() As TableSchema.TableColumn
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

        Public Shared ReadOnly Property Fk_ProgramaExternoColumn() As TableSchema.TableColumn
            Get
                ' Index 8 is the last of the nine columns added. A column appended in
                ' GetTableSchema would take index 9 and need its own accessor.
                Return Schema.Columns(8)
            End Get
        End Property

        #End Region
    
        #Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names that the properties pass to GetColumnValue and
        ''' SetColumnValue. Each string matches a ColumnName set in GetTableSchema, such as
        ''' "PK_TipoRefeicao" for the property Pk_TipoRefeicao.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' Visual Basic requires a Structure to declare at least one instance member variable;
            ''' x meets that rule and is not read anywhere else.
            ''' </summary>
            public x as integer
            Public Shared Pk_TipoRefeicao As String =  "PK_TipoRefeicao"
            Public Shared Fk_Escola As String =  "FK_Escola"
            Public Shared NomeTipoRefeicao As String =  "NomeTipoRefeicao"
            Public Shared RefeicaoActiva As String =  "RefeicaoActiva"
            Public Shared CreatedOn As String =  "CreatedOn"
            Public Shared CreatedBy As String =  "CreatedBy"
            Public Shared ModifiedOn As String =  "ModifiedOn"
            Public Shared ModifiedBy As String =  "ModifiedBy"
            Public Shared Fk_ProgramaExterno As String =  "FK_ProgramaExterno"
        End Structure
        
        #End Region
        #Region "Update PK Collections"

        #End Region

        #Region "Deep Save"

        #End Region
    
        #Region "Helpers"
        #End Region

        
			#Region " Functions "
			
		''' <summary>
		''' Inserts one row. A new record, already marked new by its constructor, receives every
		''' non-key column, and the key is left for the database to generate. Because the parameters
		''' are non-nullable, nullable columns always get a concrete value: passing 0 for
		''' varFk_Escola stores 0, not null.
		''' </summary>
		Public Shared Sub Insert( varFk_Escola as Integer ,  varNomeTipoRefeicao as String ,  varRefeicaoActiva as Boolean ,  varCreatedOn as DateTime ,  varCreatedBy as String ,  varModifiedOn as DateTime ,  varModifiedBy as String ,  varFk_ProgramaExterno as String )
    Dim item As New TipoRefeicao()
    
	item.Fk_Escola = varFk_Escola
	
	item.NomeTipoRefeicao = varNomeTipoRefeicao
	
	item.RefeicaoActiva = varRefeicaoActiva
	
	item.CreatedOn = varCreatedOn
	
	item.CreatedBy = varCreatedBy
	
	item.ModifiedOn = varModifiedOn
	
	item.ModifiedBy = varModifiedBy
	
	item.Fk_ProgramaExterno = varFk_ProgramaExterno
	
    
    ' Save receives a user name. Under ASP.NET with a current HttpContext it is the request user's
    ' name; otherwise it is the current thread principal's identity name.
    If System.Web.HttpContext.Current IsNot Nothing Then
       item.Save(System.Web.HttpContext.Current.User.Identity.Name)
    Else
       item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
    End If
    
End Sub
	
	''' <summary>
	''' Updates by key without reading the row first. Every column is overwritten with the
	''' arguments, so callers must pass the current values of any column they mean to keep,
	''' including CreatedOn and CreatedBy.
	''' </summary>
	Public Shared Sub Update( varPk_TipoRefeicao as Integer ,  varFk_Escola as Integer ,  varNomeTipoRefeicao as String ,  varRefeicaoActiva as Boolean ,  varCreatedOn as DateTime ,  varCreatedBy as String ,  varModifiedOn as DateTime ,  varModifiedBy as String ,  varFk_ProgramaExterno as String )
    Dim item As New TipoRefeicao()
	
	item.Pk_TipoRefeicao = varPk_TipoRefeicao
	
	item.Fk_Escola = varFk_Escola
	
	item.NomeTipoRefeicao = varNomeTipoRefeicao
	
	item.RefeicaoActiva = varRefeicaoActiva
	
	item.CreatedOn = varCreatedOn
	
	item.CreatedBy = varCreatedBy
	
	item.ModifiedOn = varModifiedOn
	
	item.ModifiedBy = varModifiedBy
	
	item.Fk_ProgramaExterno = varFk_ProgramaExterno
	
	' The constructor called MarkNew. Clearing IsNew makes Save update the row whose key is
	' varPk_TipoRefeicao instead of inserting a new one.
	item.IsNew = False
	
    ' The user name passed to Save is chosen the same way as in Insert.
    If System.Web.HttpContext.Current IsNot Nothing Then
       item.Save(System.Web.HttpContext.Current.User.Identity.Name)
    Else
       item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
    End If
    
 End Sub
	
			#End Region
	
    End Class
End Namespace
