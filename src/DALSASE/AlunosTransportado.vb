' Maps rows of the dbo.E_AlunosTransportados table to objects, with a shared column schema built
' once and typed properties that read and write column values through the inherited record
' methods. Every constructor builds the schema first, then either applies defaults and marks the
' object new, or loads a stored row by key or by a column value. The Columns structure supplies
' the name strings passed to the get and set calls, while the ...Column properties return schema
' columns by position, so both depend on the order in which GetTableSchema adds the columns. The
' shared Insert and Update helpers fill a whole record in one call and pass the current user's
' name to Save, taken from the web request or the thread principal.
Option Explicit On
Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE

	''' <summary>
	''' Active record over dbo.E_AlunosTransportados on the SubSonicProviderGallerex provider. Nullable
	''' integer columns read as 0 when NULL, so each has a HasValue companion to tell NULL from a
	''' stored zero.
	''' </summary>
	<Serializable()> _
	Public Class AlunosTransportado 
		Inherits ActiveRecord(Of AlunosTransportado)
		
        ''' <summary>
        ''' Fresh-row constructor: the schema must exist before SetDefaults can work on its columns,
        ''' and MarkNew comes last so the object is flagged as not yet stored.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
        
        ''' <summary>
        ''' Unlike the parameterless constructor, SetDefaults never runs here: with False no
        ''' defaults are applied at all, and with True ForceDefaults supplies them instead.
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
        ''' Loads a stored row by primary key; MarkNew is not called because the object stands for
        ''' an existing row rather than a new one.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
			InitSetDefaults()
            LoadByKey(keyID)
        End Sub
         
        ''' <summary>
        ''' Same as the key constructor, but the row is looked up by any column name and value, for
        ''' example Columns.Ciclo with 3.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub
        
        ''' <summary>
        ''' Every constructor calls this first; it only delegates to GetTableSchema, which does its
        ''' work once.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
		End Sub
		
        ''' <summary>
        ''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
        ''' ...Column properties work before any instance has been created.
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
		''' Builds the table description only while IsSchemaInitialized is false, so repeated calls
		''' from constructors are cheap. Columns are added in a fixed order, positions 0 to 9, which
		''' the ...Column properties index into directly.
		''' </summary>
		Private Shared Sub GetTableSchema()
		    If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("E_AlunosTransportados", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                                                
                ' The key is generated by the database (AutoIncrement), so Insert never assigns it
                ' and Update must be given it.
                Dim colvarPkAlunosTransportados As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkAlunosTransportados.ColumnName = "PK_AlunosTransportados"
                colvarPkAlunosTransportados.DataType = DbType.Int32
                colvarPkAlunosTransportados.MaxLength = 0
				colvarPkAlunosTransportados.AutoIncrement = True
                colvarPkAlunosTransportados.IsNullable = False
                colvarPkAlunosTransportados.IsPrimaryKey = True
                colvarPkAlunosTransportados.IsForeignKey = False
                colvarPkAlunosTransportados.IsReadOnly = False
                
                schema.Columns.Add(colvarPkAlunosTransportados)
                
                ' Every column after the key is nullable; the integer ones are read through
                ' Integer? so that a NULL can be told apart from a stored 0.
                Dim colvarFkExportacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkExportacao.ColumnName = "FK_Exportacao"
                colvarFkExportacao.DataType = DbType.Int32
                colvarFkExportacao.MaxLength = 0
				colvarFkExportacao.AutoIncrement = False
                colvarFkExportacao.IsNullable = True
                colvarFkExportacao.IsPrimaryKey = False
                colvarFkExportacao.IsForeignKey = False
                colvarFkExportacao.IsReadOnly = False
                
                schema.Columns.Add(colvarFkExportacao)
                
                Dim colvarLocalOrigem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarLocalOrigem.ColumnName = "LocalOrigem"
                colvarLocalOrigem.DataType = DbType.Int32
                colvarLocalOrigem.MaxLength = 0
				colvarLocalOrigem.AutoIncrement = False
                colvarLocalOrigem.IsNullable = True
                colvarLocalOrigem.IsPrimaryKey = False
                colvarLocalOrigem.IsForeignKey = False
                colvarLocalOrigem.IsReadOnly = False
                
                schema.Columns.Add(colvarLocalOrigem)
                
                Dim colvarCiclo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCiclo.ColumnName = "Ciclo"
                colvarCiclo.DataType = DbType.Int32
                colvarCiclo.MaxLength = 0
				colvarCiclo.AutoIncrement = False
                colvarCiclo.IsNullable = True
                colvarCiclo.IsPrimaryKey = False
                colvarCiclo.IsForeignKey = False
                colvarCiclo.IsReadOnly = False
                
                schema.Columns.Add(colvarCiclo)
                
                Dim colvarModalidade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModalidade.ColumnName = "Modalidade"
                colvarModalidade.DataType = DbType.Int32
                colvarModalidade.MaxLength = 0
				colvarModalidade.AutoIncrement = False
                colvarModalidade.IsNullable = True
                colvarModalidade.IsPrimaryKey = False
                colvarModalidade.IsForeignKey = False
                colvarModalidade.IsReadOnly = False
                
                schema.Columns.Add(colvarModalidade)
                
                Dim colvarTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTotal.ColumnName = "Total"
                colvarTotal.DataType = DbType.Int32
                colvarTotal.MaxLength = 0
				colvarTotal.AutoIncrement = False
                colvarTotal.IsNullable = True
                colvarTotal.IsPrimaryKey = False
                colvarTotal.IsForeignKey = False
                colvarTotal.IsReadOnly = False
                
                schema.Columns.Add(colvarTotal)
                
                ' The two date columns are nullable DateTime; their getters substitute 1 January
                ' 1900 for NULL instead of failing.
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
                ' Both user-name columns are 50-character AnsiString; nothing in this class
                ' shortens a longer value before it is saved.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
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
                colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                
                schema.Columns.Add(colvarModifiedBy)
                
                ' Publishing through BaseSchema is what makes Schema return this table;
                ' registering it with the SubSonicProviderGallerex provider under the table name
                ' ties the description to that provider.
                BaseSchema = schema
			    'Add this TableSchema to the Database
				DataService.Providers("SubSonicProviderGallerex").AddSchema("E_AlunosTransportados",schema)
            End If
        End Sub
        
        ''' <summary>
        ''' Goes through Schema rather than BaseSchema, so the query is valid even when no instance
        ''' has been constructed yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
		
#Region "Props"
          
        <XmlAttribute("Pk_AlunosTransportados")> _
        Public Property Pk_AlunosTransportados As Integer
            Get
                ' The key is read as a plain Integer because its column is declared non-nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_AlunosTransportados)
            End Get
            Set
                SetColumnValue(Columns.Pk_AlunosTransportados, value)
            End Set
        End Property
          
        <XmlAttribute("Fk_Exportacao")> _
        Public Property Fk_Exportacao As Integer
            Get
                ' GetValueOrDefault turns NULL into 0, so a stored 0 and a NULL look the same
                ' here; Fk_ExportacaoHasValue tells them apart.
                Return GetColumnValue(Of Integer?)(Columns.Fk_Exportacao).GetValueOrDefault()
            End Get
            Set
                ' Assigning any Integer, 0 included, makes the column non-NULL.
                SetColumnValue(Columns.Fk_Exportacao, value)
            End Set
        End Property

		''' <summary>
		''' XmlIgnore keeps the flag out of XML output, which carries only the value attribute
		''' above.
		''' </summary>
		<XmlIgnore()> _
        Public Property Fk_ExportacaoHasValue As Boolean
            Get
                ' True whenever the column holds a value, including 0.
                Return Not GetColumnValue(Of Integer?)(Columns.Fk_Exportacao) Is Nothing
            End Get
            Set(ByVal value As Boolean)
				' Setting False writes NULL; setting True on a NULL column writes 0; setting True
				' when a value is present leaves it alone, so 7 stays 7.
				Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Exportacao)
				
                If Not value Then
                    SetColumnValue(Columns.Fk_Exportacao, Nothing)
                ElseIf value And Not nullable.HasValue Then
                    SetColumnValue(Columns.Fk_Exportacao, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("LocalOrigem")> _
        Public Property LocalOrigem As Integer
            Get
                ' NULL reads as 0 here; check LocalOrigemHasValue when the difference matters.
                Return GetColumnValue(Of Integer?)(Columns.LocalOrigem).GetValueOrDefault()
            End Get
            Set
                SetColumnValue(Columns.LocalOrigem, value)
            End Set
        End Property

		<XmlIgnore()> _
        Public Property LocalOrigemHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Integer?)(Columns.LocalOrigem) Is Nothing
            End Get
            Set(ByVal value As Boolean)
				' True only fills a NULL with 0 and never overwrites an existing value; False
				' always clears the column.
				Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.LocalOrigem)
				
                If Not value Then
                    SetColumnValue(Columns.LocalOrigem, Nothing)
                ElseIf value And Not nullable.HasValue Then
                    SetColumnValue(Columns.LocalOrigem, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("Ciclo")> _
        Public Property Ciclo As Integer
            Get
                ' A NULL Ciclo reads as 0, indistinguishable from a stored 0 without
                ' CicloHasValue.
                Return GetColumnValue(Of Integer?)(Columns.Ciclo).GetValueOrDefault()
            End Get
            Set
                SetColumnValue(Columns.Ciclo, value)
            End Set
        End Property

		<XmlIgnore()> _
        Public Property CicloHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Integer?)(Columns.Ciclo) Is Nothing
            End Get
            Set(ByVal value As Boolean)
				' Turning the flag on over NULL stores 0, which matches what the getter already
				' returned, so only the NULL state changes.
				Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Ciclo)
				
                If Not value Then
                    SetColumnValue(Columns.Ciclo, Nothing)
                ElseIf value And Not nullable.HasValue Then
                    SetColumnValue(Columns.Ciclo, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("Modalidade")> _
        Public Property Modalidade As Integer
            Get
                ' NULL maps to 0 through GetValueOrDefault, like the other nullable integers.
                Return GetColumnValue(Of Integer?)(Columns.Modalidade).GetValueOrDefault()
            End Get
            Set
                SetColumnValue(Columns.Modalidade, value)
            End Set
        End Property

		<XmlIgnore()> _
        Public Property ModalidadeHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Integer?)(Columns.Modalidade) Is Nothing
            End Get
            Set(ByVal value As Boolean)
				' Clearing the flag writes NULL even if a value such as 5 was present; setting it
				' keeps that 5.
				Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Modalidade)
				
                If Not value Then
                    SetColumnValue(Columns.Modalidade, Nothing)
                ElseIf value And Not nullable.HasValue Then
                    SetColumnValue(Columns.Modalidade, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("Total")> _
        Public Property Total As Integer
            Get
                ' A NULL Total reads as 0, so sums over this property count missing totals as zero
                ' unless TotalHasValue is checked.
                Return GetColumnValue(Of Integer?)(Columns.Total).GetValueOrDefault()
            End Get
            Set
                SetColumnValue(Columns.Total, value)
            End Set
        End Property

		<XmlIgnore()> _
        Public Property TotalHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Integer?)(Columns.Total) Is Nothing
            End Get
            Set(ByVal value As Boolean)
				' Same three cases as the other flags: False to NULL, True over NULL to 0, True
				' over a value unchanged.
				Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Total)
				
                If Not value Then
                    SetColumnValue(Columns.Total, Nothing)
                ElseIf value And Not nullable.HasValue Then
                    SetColumnValue(Columns.Total, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As DateTime
            Get
                 ' A NULL date comes back as 1 January 1900, so that date can mean either a stored
                 ' value or no value; CreatedOnHasValue decides which.
                 Dim ret As DateTime?= GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                 If (Not ret.HasValue)
                         Return new System.Datetime(1900,1,1)
                 Else
                     return ret.Value
                 End If
            End Get
            Set
                ' Assigning any DateTime, including 1900-01-01, makes the column non-NULL.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

		<XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
				' Setting True over NULL stores 1900-01-01, the same date the getter already
				' reported, so only the NULL state changes.
				Dim nullable As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not nullable.HasValue Then
                    SetColumnValue(Columns.CreatedOn, new System.Datetime(1900,1,1))
                End If
            End Set
        End Property
          
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
            Get
                ' The string columns have no HasValue companion; the value is returned as the base
                ' record supplies it.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property
          
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As DateTime
            Get
                 ' Same 1900-01-01 substitution for NULL as CreatedOn; ModifiedOnHasValue tells a
                 ' real date from the placeholder.
                 Dim ret As DateTime?= GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                 If (Not ret.HasValue)
                         Return new System.Datetime(1900,1,1)
                 Else
                     return ret.Value
                 End If
            End Get
            Set
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

		<XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
				' Setting False writes NULL; True over NULL stores 1900-01-01; True over an
				' existing date keeps it.
				Dim nullable As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not nullable.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, new System.Datetime(1900,1,1))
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
        
#End Region

		#Region "Columns Struct"
		''' <summary>
		''' These strings are the column names passed to GetColumnValue and SetColumnValue, so each
		''' must match a ColumnName set in GetTableSchema, for example FK_Exportacao with upper-case
		''' FK.
		''' </summary>
		Public Structure Columns
		    
            ''' <summary>
            ''' A VB structure must declare at least one instance member, which this field provides.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_AlunosTransportados As String = "PK_AlunosTransportados"
            Public Shared Fk_Exportacao As String = "FK_Exportacao"
            Public Shared LocalOrigem As String = "LocalOrigem"
            Public Shared Ciclo As String = "Ciclo"
            Public Shared Modalidade As String = "Modalidade"
            Public Shared Total As String = "Total"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            
        End Structure
        #End Region
        
        #Region "Shared Insert + Update methods"
        
        ''' <summary>
        ''' Builds a new record from the nine non-key values and saves it; the key is left unset for
        ''' the database to generate.
        ''' </summary>
        Public Shared Sub Insert(varFk_Exportacao As Integer, varLocalOrigem As Integer, varCiclo As Integer, varModalidade As Integer, varTotal As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String   )
	        Dim item As AlunosTransportado = New AlunosTransportado()
	        item.Fk_Exportacao = varFk_Exportacao
            item.LocalOrigem = varLocalOrigem
            item.Ciclo = varCiclo
            item.Modalidade = varModalidade
            item.Total = varTotal
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
        ' The name passed to Save is the web request's user under ASP.NET, otherwise the thread's
        ' current principal, for example in a console or service process.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
        End Sub
        
		''' <summary>
		''' Writes a full row for the given key without loading it first: every column is assigned
		''' from the arguments, so callers must pass current values for any fields they mean to
		''' keep.
		''' </summary>
		Public Shared Sub Update(varPk_AlunosTransportados As Integer, varFk_Exportacao As Integer, varLocalOrigem As Integer, varCiclo As Integer, varModalidade As Integer, varTotal As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
	        Dim item As AlunosTransportado = New AlunosTransportado()
	        item.Pk_AlunosTransportados = varPk_AlunosTransportados
            item.Fk_Exportacao = varFk_Exportacao
            item.LocalOrigem = varLocalOrigem
            item.Ciclo = varCiclo
            item.Modalidade = varModalidade
            item.Total = varTotal
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            ' The constructor marked the object new; clearing IsNew makes Save treat it as an
            ' existing row to update rather than a new row to insert.
            item.IsNew = False
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
        End Sub
        
        #End Region
    
        #Region "Columns"	
        
        
        ''' <summary>
        ''' Columns are looked up by position, so each index must stay in step with the order of the
        ''' Add calls in GetTableSchema: the key is 0 and ModifiedBy is 9.
        ''' </summary>
        Public Shared ReadOnly Property Pk_AlunosTransportadosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        		
        Public Shared ReadOnly Property Fk_ExportacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        		
        Public Shared ReadOnly Property LocalOrigemColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        		
        Public Shared ReadOnly Property CicloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        		
        Public Shared ReadOnly Property ModalidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        		
        Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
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
        	
		#End Region	

	End Class
End Namespace
