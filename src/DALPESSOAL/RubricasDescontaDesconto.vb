' Describes a seventeen-column database table to SubSonic and wraps one row of it as an
' ActiveRecord object with typed properties. Each constructor, and the Schema property when no
' schema is stored yet, runs GetTableSchema, which builds the column list once, keeps it as
' BaseSchema and registers it with the named data provider. Property access, the index-based
' column accessors and CreateQuery all depend on that list. Nullable columns are read through
' getters that fall back to a type default, and each has a paired HasValue property to see or set
' a real null. The shared Insert and Update methods fill a fresh object from arguments and save it
' under the current web or thread user name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL	
	''' <summary>
	''' Each instance stands for one row. The column values are held by the ActiveRecord base, and
	''' every property below reads or writes them by database column name through GetColumnValue and
	''' SetColumnValue.
	''' </summary>
	<Serializable()> _
	Public Class RubricasDescontaDesconto
        Inherits ActiveRecord(Of RubricasDescontaDesconto)
		#Region ".ctors and General Stuff"
		
		''' <summary>
		''' Creates a blank row for insertion. The order is schema, then defaults, then the new-row
		''' flag, so that the column list exists before anything is applied to it.
		''' </summary>
		Public Sub New()
		
			' SetSQLProps comes first in every constructor so that the table schema is in place
			' before defaults are set or a row is loaded.
			SetSQLProps()
			InitSetDefaults()
			' Marked new only after defaults are applied, so the object starts as a pending insert
			' that already carries its default values.
			MarkNew()
		
		End Sub
		
		''' <summary>
		''' Unlike New(), this constructor skips SetDefaults entirely. With True it calls
		''' ForceDefaults instead. With False the columns are left unset. In both cases the object
		''' is marked new.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
		
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
			
		End Sub
		
		
		''' <summary>
		''' Called only by the parameterless constructor and the two loading constructors. The
		''' Boolean constructor bypasses it.
		''' </summary>
		Private Sub InitSetDefaults()
		
			SetDefaults()
			
		End Sub
		
		''' <summary>
		''' Loads an existing row by primary key into an object that already holds defaults. MarkNew
		''' is not called here, unlike the two blank-row constructors.
		''' </summary>
		Public Sub New(keyID As Object)
		
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
			
		End Sub
		
		 ''' <summary>
		 ''' Loads by any column. The strings in Columns give the database spellings, which can
		 ''' differ from the property names, for example "FK_Escola" for Fk_Escola or "IRS" for Irs.
		 ''' </summary>
		 Public Sub New(columnName As String, columnValue As Object)
			
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
			
		End Sub
		
		''' <summary>
		''' Only forwards to GetTableSchema. Because of the IsSchemaInitialized guard there,
		''' repeated calls from every constructor build the schema once, and later calls return
		''' without work.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		
		#End Region
		
		#Region "Schema and Query Accessor  "
		''' <summary>
		''' Lazy accessor used by CreateQuery and by every column accessor. If no constructor has
		''' run yet, BaseSchema is still Nothing and the first read triggers the build, so these
		''' shared members work without an instance.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
		
			Get
				' A stored schema is returned as is, with no second build.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
			
		End Property
		
		''' <summary>
		''' Builds the table description in a fixed column order. That order sets the indexes used
		''' in the Columns Struct region, from the primary key at 0 to IRTValorAcimaDe at 16, so
		''' inserting or moving a column here shifts every later accessor.
		''' </summary>
		Private Shared Sub GetTableSchema() 
		
			If Not IsSchemaInitialized Then
			
				'Schema declaration
				Dim schema As New TableSchema.Table("RubricasDescontaDescontos", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				' Starts from an empty collection. Each Add below appends, so the position of an
				' Add is the column's index.
				schema.Columns = New TableSchema.TableColumnCollection()
				' columns
				
			
                schema.SchemaName = "dbo"
                ' Auto-increment and not nullable, so the database supplies the value on insert.
                ' For that reason Insert never assigns it, while Update must assign it to target a
                ' row.
                Dim colvarPk_RubricaDescontaDesconto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_RubricaDescontaDesconto.ColumnName = "Pk_RubricaDescontaDesconto"
                colvarPk_RubricaDescontaDesconto.DataType = DbType.[Int32]
                colvarPk_RubricaDescontaDesconto.MaxLength = 0
                colvarPk_RubricaDescontaDesconto.AutoIncrement = True
                colvarPk_RubricaDescontaDesconto.IsNullable = False
                colvarPk_RubricaDescontaDesconto.IsPrimaryKey = True
                colvarPk_RubricaDescontaDesconto.IsForeignKey = False
                colvarPk_RubricaDescontaDesconto.IsReadOnly = False
                schema.Columns.Add(colvarPk_RubricaDescontaDesconto)
				
				' FK_Escola and FK_Rubrica are declared as nullable Int32 with IsForeignKey False,
				' so this schema records no relation to another table.
				Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Escola.ColumnName = "FK_Escola"
                colvarFk_Escola.DataType = DbType.[Int32]
                colvarFk_Escola.MaxLength = 0
                colvarFk_Escola.AutoIncrement = False
                colvarFk_Escola.IsNullable = True
                colvarFk_Escola.IsPrimaryKey = False
                colvarFk_Escola.IsForeignKey = False
                colvarFk_Escola.IsReadOnly = False
                schema.Columns.Add(colvarFk_Escola)
				
				Dim colvarFk_Rubrica As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Rubrica.ColumnName = "FK_Rubrica"
                colvarFk_Rubrica.DataType = DbType.[Int32]
                colvarFk_Rubrica.MaxLength = 0
                colvarFk_Rubrica.AutoIncrement = False
                colvarFk_Rubrica.IsNullable = True
                colvarFk_Rubrica.IsPrimaryKey = False
                colvarFk_Rubrica.IsForeignKey = False
                colvarFk_Rubrica.IsReadOnly = False
                schema.Columns.Add(colvarFk_Rubrica)
				
				' This column and the remaining Boolean flags are all nullable. That is why each
				' one gets a Nullable(Of Boolean) getter and a HasValue companion in the Props
				' region.
				Dim colvarIrs As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarIrs.ColumnName = "IRS"
                colvarIrs.DataType = DbType.[Boolean]
                colvarIrs.MaxLength = 0
                colvarIrs.AutoIncrement = False
                colvarIrs.IsNullable = True
                colvarIrs.IsPrimaryKey = False
                colvarIrs.IsForeignKey = False
                colvarIrs.IsReadOnly = False
                schema.Columns.Add(colvarIrs)
				
				Dim colvarCga As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCga.ColumnName = "CGA"
                colvarCga.DataType = DbType.[Boolean]
                colvarCga.MaxLength = 0
                colvarCga.AutoIncrement = False
                colvarCga.IsNullable = True
                colvarCga.IsPrimaryKey = False
                colvarCga.IsForeignKey = False
                colvarCga.IsReadOnly = False
                schema.Columns.Add(colvarCga)
				
				Dim colvarSegSocial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarSegSocial.ColumnName = "SegSocial"
                colvarSegSocial.DataType = DbType.[Boolean]
                colvarSegSocial.MaxLength = 0
                colvarSegSocial.AutoIncrement = False
                colvarSegSocial.IsNullable = True
                colvarSegSocial.IsPrimaryKey = False
                colvarSegSocial.IsForeignKey = False
                colvarSegSocial.IsReadOnly = False
                schema.Columns.Add(colvarSegSocial)
				
				Dim colvarAdse As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAdse.ColumnName = "ADSE"
                colvarAdse.DataType = DbType.[Boolean]
                colvarAdse.MaxLength = 0
                colvarAdse.AutoIncrement = False
                colvarAdse.IsNullable = True
                colvarAdse.IsPrimaryKey = False
                colvarAdse.IsForeignKey = False
                colvarAdse.IsReadOnly = False
                schema.Columns.Add(colvarAdse)
				
				' First of four audit columns: two nullable DateTime values and two AnsiString
				' values.
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.[DateTime]
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schema.Columns.Add(colvarCreatedOn)
				
				' CreatedBy and ModifiedBy are the only columns with a non-zero MaxLength, 50
				' characters. Every other column uses 0 because its type has a fixed size.
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.[AnsiString]
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.[DateTime]
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.[AnsiString]
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarAplicaTaxaReducao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAplicaTaxaReducao.ColumnName = "AplicaTaxaReducao"
                colvarAplicaTaxaReducao.DataType = DbType.[Boolean]
                colvarAplicaTaxaReducao.MaxLength = 0
                colvarAplicaTaxaReducao.AutoIncrement = False
                colvarAplicaTaxaReducao.IsNullable = True
                colvarAplicaTaxaReducao.IsPrimaryKey = False
                colvarAplicaTaxaReducao.IsForeignKey = False
                colvarAplicaTaxaReducao.IsReadOnly = False
                schema.Columns.Add(colvarAplicaTaxaReducao)
				
				Dim colvarAplicaTaxaReducao_Default As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAplicaTaxaReducao_Default.ColumnName = "AplicaTaxaReducao_Default"
                colvarAplicaTaxaReducao_Default.DataType = DbType.[Boolean]
                colvarAplicaTaxaReducao_Default.MaxLength = 0
                colvarAplicaTaxaReducao_Default.AutoIncrement = False
                colvarAplicaTaxaReducao_Default.IsNullable = True
                colvarAplicaTaxaReducao_Default.IsPrimaryKey = False
                colvarAplicaTaxaReducao_Default.IsForeignKey = False
                colvarAplicaTaxaReducao_Default.IsReadOnly = False
                schema.Columns.Add(colvarAplicaTaxaReducao_Default)
				
				Dim colvarInss As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarInss.ColumnName = "INSS"
                colvarInss.DataType = DbType.[Boolean]
                colvarInss.MaxLength = 0
                colvarInss.AutoIncrement = False
                colvarInss.IsNullable = True
                colvarInss.IsPrimaryKey = False
                colvarInss.IsForeignKey = False
                colvarInss.IsReadOnly = False
                schema.Columns.Add(colvarInss)
				
				' Nullable Double. At the property level a null reads as 0, so only
				' INSSValorAcimaDeHasValue tells a missing threshold from a stored 0.
				Dim colvarINSSValorAcimaDe As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarINSSValorAcimaDe.ColumnName = "INSSValorAcimaDe"
                colvarINSSValorAcimaDe.DataType = DbType.[Double]
                colvarINSSValorAcimaDe.MaxLength = 0
                colvarINSSValorAcimaDe.AutoIncrement = False
                colvarINSSValorAcimaDe.IsNullable = True
                colvarINSSValorAcimaDe.IsPrimaryKey = False
                colvarINSSValorAcimaDe.IsForeignKey = False
                colvarINSSValorAcimaDe.IsReadOnly = False
                schema.Columns.Add(colvarINSSValorAcimaDe)
				
				Dim colvarIrt As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarIrt.ColumnName = "IRT"
                colvarIrt.DataType = DbType.[Boolean]
                colvarIrt.MaxLength = 0
                colvarIrt.AutoIncrement = False
                colvarIrt.IsNullable = True
                colvarIrt.IsPrimaryKey = False
                colvarIrt.IsForeignKey = False
                colvarIrt.IsReadOnly = False
                schema.Columns.Add(colvarIrt)
				
				' Last column added, so it becomes index 16, which IRTValorAcimaDeColumn relies
				' on.
				Dim colvarIRTValorAcimaDe As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarIRTValorAcimaDe.ColumnName = "IRTValorAcimaDe"
                colvarIRTValorAcimaDe.DataType = DbType.[Double]
                colvarIRTValorAcimaDe.MaxLength = 0
                colvarIRTValorAcimaDe.AutoIncrement = False
                colvarIRTValorAcimaDe.IsNullable = True
                colvarIRTValorAcimaDe.IsPrimaryKey = False
                colvarIRTValorAcimaDe.IsForeignKey = False
                colvarIRTValorAcimaDe.IsReadOnly = False
                schema.Columns.Add(colvarIRTValorAcimaDe)
				
				' BaseSchema is assigned before registration so the Schema property sees the
				' finished table. The provider name passed to AddSchema is the same string given
				' to DataService.GetInstance above, so the schema is registered with the provider
				' it was built for.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
	            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("RubricasDescontaDescontos",schema)
            
            End If
            
        End Sub

#End Region
		
#Region "Query Accessor"
		''' <summary>
		''' Returns a SubSonic Query over this table. Going through Schema rather than BaseSchema
		''' means it works even before any instance has been constructed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
		
			Return New Query(Schema)
			
		End Function
		#End Region
		
				
		#Region "Props"
		
		''' <summary>
		''' Read straight as Integer with no Nullable handling, because the column is declared not
		''' nullable.
		''' </summary>
		<XmlAttribute("Pk_RubricaDescontaDesconto")> _
		Public Property Pk_RubricaDescontaDesconto As Integer 
            Get
			    Return GetColumnValue(Of Integer)(Columns.Pk_RubricaDescontaDesconto)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_RubricaDescontaDesconto, value)
            End Set
		End Property

		
		''' <summary>
		''' The XmlAttribute names follow the property spelling, while the column key comes from
		''' Columns.Fk_Escola ("FK_Escola"). The XML and SQL names can therefore differ in case.
		''' </summary>
		<XmlAttribute("Fk_Escola")> _
		Public Property Fk_Escola As Integer 
            Get
			    ' Read as Nullable so a database null does not break the conversion. Return
			    ' Nothing in an Integer property yields 0, so a null and a stored 0 both read as
			    ' 0.
			    Dim tmp = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
			    If tmp Is Nothing Then
				    Return Nothing
			    Else
				    Return tmp.Value
			    End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
		End Property
		
		''' <summary>
		''' XmlIgnore keeps this helper out of XML output. It is the only way to tell a null
		''' Fk_Escola from a stored 0.
		''' </summary>
		<XmlIgnore()> _        
		Public Property Fk_EscolaHasValue As Boolean
		    Get
		        If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing then
			        Return False 
		        End If
		        Return True		
		    End Get	
		    Set(ByVal value as Boolean)  
		        ' Setting False writes a null. Setting True writes 0 only when the column is
		        ' currently null. An existing value is kept, so 7 stays 7 while a null becomes 0.
		        Dim tmp = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
		        If value = False Then
			        SetColumnValue(Columns.Fk_Escola, Nothing)
		        ElseIf value = true And (tmp Is Nothing) Then
			        SetColumnValue(Columns.Fk_Escola, 0)
		        End If
		    End Set	
		End Property	
		
		''' <summary>
		''' Same null-to-0 reading as Fk_Escola. The setter always stores a non-null value, so any
		''' assignment makes Fk_RubricaHasValue True.
		''' </summary>
		<XmlAttribute("Fk_Rubrica")> _
		Public Property Fk_Rubrica As Integer 
            Get
			    Dim tmp = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Rubrica)
			    If tmp Is Nothing Then
				    Return Nothing
			    Else
				    Return tmp.Value
			    End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Rubrica, value)
            End Set
		End Property
		
		<XmlIgnore()> _        
		Public Property Fk_RubricaHasValue As Boolean
		    Get
		        ' Returns True for any stored number, including 0.
		        If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Rubrica) Is Nothing then
			        Return False 
		        End If
		        Return True		
		    End Get	
		    Set(ByVal value as Boolean)  
		        Dim tmp = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Rubrica)
		        If value = False Then
			        SetColumnValue(Columns.Fk_Rubrica, Nothing)
		        ElseIf value = true And (tmp Is Nothing) Then
			        SetColumnValue(Columns.Fk_Rubrica, 0)
		        End If
		    End Set	
		End Property	
		
		''' <summary>
		''' Boolean flag. A null column reads as False, because Return Nothing in a Boolean property
		''' gives False, which is the same as a stored False.
		''' </summary>
		<XmlAttribute("Irs")> _
		Public Property Irs As Boolean 
            Get
			    Dim tmp = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Irs)
			    If tmp Is Nothing Then
				    Return Nothing
			    Else
				    Return tmp.Value
			    End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Irs, value)
            End Set
		End Property
		
		<XmlIgnore()> _        
		Public Property IrsHasValue As Boolean
		    Get
		        If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Irs) Is Nothing then
			        Return False 
		        End If
		        Return True		
		    End Get	
		    Set(ByVal value as Boolean)  
		        ' True on a null column stores False, which makes the flag non-null without
		        ' changing what Irs reads. True on a column that already has a value changes
		        ' nothing.
		        Dim tmp = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Irs)
		        If value = False Then
			        SetColumnValue(Columns.Irs, Nothing)
		        ElseIf value = true And (tmp Is Nothing) Then
			        SetColumnValue(Columns.Irs, false)
		        End If
		    End Set	
		End Property	
		
		''' <summary>
		''' Same nullable-flag pattern as Irs. Assigning Cga always writes True or False, which
		''' clears the null state.
		''' </summary>
		<XmlAttribute("Cga")> _
		Public Property Cga As Boolean 
            Get
			    Dim tmp = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Cga)
			    If tmp Is Nothing Then
				    Return Nothing
			    Else
				    Return tmp.Value
			    End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Cga, value)
            End Set
		End Property
		
		<XmlIgnore()> _        
		Public Property CgaHasValue As Boolean
		    Get
		        If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Cga) Is Nothing then
			        Return False 
		        End If
		        Return True		
		    End Get	
		    Set(ByVal value as Boolean)  
		        Dim tmp = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Cga)
		        If value = False Then
			        SetColumnValue(Columns.Cga, Nothing)
		        ElseIf value = true And (tmp Is Nothing) Then
			        SetColumnValue(Columns.Cga, false)
		        End If
		    End Set	
		End Property	
		
		''' <summary>
		''' A null SegSocial and a stored False read alike. SegSocialHasValue separates them.
		''' </summary>
		<XmlAttribute("SegSocial")> _
		Public Property SegSocial As Boolean 
            Get
			    Dim tmp = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SegSocial)
			    If tmp Is Nothing Then
				    Return Nothing
			    Else
				    Return tmp.Value
			    End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.SegSocial, value)
            End Set
		End Property
		
		<XmlIgnore()> _        
		Public Property SegSocialHasValue As Boolean
		    Get
		        If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SegSocial) Is Nothing then
			        Return False 
		        End If
		        Return True		
		    End Get	
		    Set(ByVal value as Boolean)  
		        Dim tmp = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SegSocial)
		        If value = False Then
			        SetColumnValue(Columns.SegSocial, Nothing)
		        ElseIf value = true And (tmp Is Nothing) Then
			        SetColumnValue(Columns.SegSocial, false)
		        End If
		    End Set	
		End Property	
		
		''' <summary>
		''' Null reads as False, like the other flags.
		''' </summary>
		<XmlAttribute("Adse")> _
		Public Property Adse As Boolean 
            Get
			    Dim tmp = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Adse)
			    If tmp Is Nothing Then
				    Return Nothing
			    Else
				    Return tmp.Value
			    End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Adse, value)
            End Set
		End Property
		
		<XmlIgnore()> _        
		Public Property AdseHasValue As Boolean
		    Get
		        If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Adse) Is Nothing then
			        Return False 
		        End If
		        Return True		
		    End Get	
		    Set(ByVal value as Boolean)  
		        Dim tmp = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Adse)
		        If value = False Then
			        SetColumnValue(Columns.Adse, Nothing)
		        ElseIf value = true And (tmp Is Nothing) Then
			        SetColumnValue(Columns.Adse, false)
		        End If
		    End Set	
		End Property	
		
		''' <summary>
		''' A null CreatedOn reads as 1 January 1900, not DateTime.MinValue. Comparing against
		''' MinValue will not detect a missing date; use CreatedOnHasValue.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime 
            Get
			    Dim tmp = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If tmp Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return tmp.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
		End Property
		
		<XmlIgnore()> _        
		Public Property CreatedOnHasValue As Boolean
		    Get
		        If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing then
			        Return False 
		        End If
		        Return True		
		    End Get	
		    Set(ByVal value as Boolean)  
		        ' Filling a null date stores 1 January 1900, the same value the getter already
		        ' reports for null. Setting HasValue to True therefore changes storage but not
		        ' what CreatedOn reads.
		        Dim tmp = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
		        If value = False Then
			        SetColumnValue(Columns.CreatedOn, Nothing)
		        ElseIf value = true And (tmp Is Nothing) Then
			        SetColumnValue(Columns.CreatedOn, new DateTime(1900, 1, 1))
		        End If
		    End Set	
		End Property	
		
		''' <summary>
		''' No Nullable wrapper and no HasValue companion, since a String can itself hold Nothing.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String 
            Get
			    Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
		End Property

		
		''' <summary>
		''' Same 1900 fallback as CreatedOn, so a never-set ModifiedOn reads as 1 January 1900.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime 
            Get
			    Dim tmp = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If tmp Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return tmp.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
		End Property
		
		<XmlIgnore()> _        
		Public Property ModifiedOnHasValue As Boolean
		    Get
		        If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing then
			        Return False 
		        End If
		        Return True		
		    End Get	
		    Set(ByVal value as Boolean)  
		        Dim tmp = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
		        If value = False Then
			        SetColumnValue(Columns.ModifiedOn, Nothing)
		        ElseIf value = true And (tmp Is Nothing) Then
			        SetColumnValue(Columns.ModifiedOn, new DateTime(1900, 1, 1))
		        End If
		    End Set	
		End Property	
		
		''' <summary>
		''' Capped at 50 characters by the schema, like CreatedBy.
		''' </summary>
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String 
            Get
			    Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
		End Property

		
		''' <summary>
		''' AplicaTaxaReducao and AplicaTaxaReducao_Default are separate columns with independent
		''' null states. Nothing in this class copies one into the other.
		''' </summary>
		<XmlAttribute("AplicaTaxaReducao")> _
		Public Property AplicaTaxaReducao As Boolean 
            Get
			    Dim tmp = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AplicaTaxaReducao)
			    If tmp Is Nothing Then
				    Return Nothing
			    Else
				    Return tmp.Value
			    End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.AplicaTaxaReducao, value)
            End Set
		End Property
		
		<XmlIgnore()> _        
		Public Property AplicaTaxaReducaoHasValue As Boolean
		    Get
		        If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AplicaTaxaReducao) Is Nothing then
			        Return False 
		        End If
		        Return True		
		    End Get	
		    Set(ByVal value as Boolean)  
		        Dim tmp = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AplicaTaxaReducao)
		        If value = False Then
			        SetColumnValue(Columns.AplicaTaxaReducao, Nothing)
		        ElseIf value = true And (tmp Is Nothing) Then
			        SetColumnValue(Columns.AplicaTaxaReducao, false)
		        End If
		    End Set	
		End Property	
		
		''' <summary>
		''' Its own nullable column. A null reads as False whatever AplicaTaxaReducao holds.
		''' </summary>
		<XmlAttribute("AplicaTaxaReducao_Default")> _
		Public Property AplicaTaxaReducao_Default As Boolean 
            Get
			    Dim tmp = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AplicaTaxaReducao_Default)
			    If tmp Is Nothing Then
				    Return Nothing
			    Else
				    Return tmp.Value
			    End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.AplicaTaxaReducao_Default, value)
            End Set
		End Property
		
		<XmlIgnore()> _        
		Public Property AplicaTaxaReducao_DefaultHasValue As Boolean
		    Get
		        If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AplicaTaxaReducao_Default) Is Nothing then
			        Return False 
		        End If
		        Return True		
		    End Get	
		    Set(ByVal value as Boolean)  
		        Dim tmp = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AplicaTaxaReducao_Default)
		        If value = False Then
			        SetColumnValue(Columns.AplicaTaxaReducao_Default, Nothing)
		        ElseIf value = true And (tmp Is Nothing) Then
			        SetColumnValue(Columns.AplicaTaxaReducao_Default, false)
		        End If
		    End Set	
		End Property	
		
		''' <summary>
		''' Null reads as False. InssHasValue tells a null from a stored False.
		''' </summary>
		<XmlAttribute("Inss")> _
		Public Property Inss As Boolean 
            Get
			    Dim tmp = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Inss)
			    If tmp Is Nothing Then
				    Return Nothing
			    Else
				    Return tmp.Value
			    End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Inss, value)
            End Set
		End Property
		
		<XmlIgnore()> _        
		Public Property InssHasValue As Boolean
		    Get
		        If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Inss) Is Nothing then
			        Return False 
		        End If
		        Return True		
		    End Get	
		    Set(ByVal value as Boolean)  
		        Dim tmp = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Inss)
		        If value = False Then
			        SetColumnValue(Columns.Inss, Nothing)
		        ElseIf value = true And (tmp Is Nothing) Then
			        SetColumnValue(Columns.Inss, false)
		        End If
		    End Set	
		End Property	
		
		''' <summary>
		''' A null reads as 0.0, because Return Nothing in a Double property yields 0.
		''' </summary>
		<XmlAttribute("INSSValorAcimaDe")> _
		Public Property INSSValorAcimaDe As Double 
            Get
			    Dim tmp = GetColumnValue(Of System.Nullable(Of Double))(Columns.INSSValorAcimaDe)
			    If tmp Is Nothing Then
				    Return Nothing
			    Else
				    Return tmp.Value
			    End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.INSSValorAcimaDe, value)
            End Set
		End Property
		
		<XmlIgnore()> _        
		Public Property INSSValorAcimaDeHasValue As Boolean
		    Get
		        If GetColumnValue(Of System.Nullable(Of Double))(Columns.INSSValorAcimaDe) Is Nothing then
			        Return False 
		        End If
		        Return True		
		    End Get	
		    Set(ByVal value as Boolean)  
		        ' True on a null threshold stores 0, the same number the getter already reported.
		        ' False stores a null.
		        Dim tmp = GetColumnValue(Of System.Nullable(Of Double))(Columns.INSSValorAcimaDe)
		        If value = False Then
			        SetColumnValue(Columns.INSSValorAcimaDe, Nothing)
		        ElseIf value = true And (tmp Is Nothing) Then
			        SetColumnValue(Columns.INSSValorAcimaDe, 0)
		        End If
		    End Set	
		End Property	
		
		''' <summary>
		''' Same nullable-flag pattern as Inss, with its own threshold column, IRTValorAcimaDe.
		''' </summary>
		<XmlAttribute("Irt")> _
		Public Property Irt As Boolean 
            Get
			    Dim tmp = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Irt)
			    If tmp Is Nothing Then
				    Return Nothing
			    Else
				    Return tmp.Value
			    End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Irt, value)
            End Set
		End Property
		
		<XmlIgnore()> _        
		Public Property IrtHasValue As Boolean
		    Get
		        If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Irt) Is Nothing then
			        Return False 
		        End If
		        Return True		
		    End Get	
		    Set(ByVal value as Boolean)  
		        Dim tmp = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Irt)
		        If value = False Then
			        SetColumnValue(Columns.Irt, Nothing)
		        ElseIf value = true And (tmp Is Nothing) Then
			        SetColumnValue(Columns.Irt, false)
		        End If
		    End Set	
		End Property	
		
		''' <summary>
		''' A null reads as 0.0. IRTValorAcimaDeHasValue is the only way to see it.
		''' </summary>
		<XmlAttribute("IRTValorAcimaDe")> _
		Public Property IRTValorAcimaDe As Double 
            Get
			    Dim tmp = GetColumnValue(Of System.Nullable(Of Double))(Columns.IRTValorAcimaDe)
			    If tmp Is Nothing Then
				    Return Nothing
			    Else
				    Return tmp.Value
			    End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.IRTValorAcimaDe, value)
            End Set
		End Property
		
		<XmlIgnore()> _        
		Public Property IRTValorAcimaDeHasValue As Boolean
		    Get
		        If GetColumnValue(Of System.Nullable(Of Double))(Columns.IRTValorAcimaDe) Is Nothing then
			        Return False 
		        End If
		        Return True		
		    End Get	
		    Set(ByVal value as Boolean)  
		        Dim tmp = GetColumnValue(Of System.Nullable(Of Double))(Columns.IRTValorAcimaDe)
		        If value = False Then
			        SetColumnValue(Columns.IRTValorAcimaDe, Nothing)
		        ElseIf value = true And (tmp Is Nothing) Then
			        SetColumnValue(Columns.IRTValorAcimaDe, 0)
		        End If
		    End Set	
		End Property	
		
		#End Region
		
		
		#Region "Methods"
		
			
		
		''' <summary>
		''' Inserts a record, can be used with the Object Query Builder
		''' </summary>
		Public Shared Sub Insert(varFk_Escola As Integer,varFk_Rubrica As Integer,varIrs As Boolean,varCga As Boolean,varSegSocial As Boolean,varAdse As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varAplicaTaxaReducao As Boolean,varAplicaTaxaReducao_Default As Boolean,varInss As Boolean,varINSSValorAcimaDe As Double,varIrt As Boolean,varIRTValorAcimaDe As Double)
			' The parameterless constructor applies defaults and marks the object new, so the Save
			' call below creates a row. The key is never assigned because the database generates
			' it.
			Dim item As New RubricasDescontaDesconto()
			
			' Every argument except the two strings is a non-nullable value type. This method
			' therefore writes 0, False or a date into every nullable column and never stores a
			' null. To keep a null, build an instance and clear the HasValue properties instead.
			item.Fk_Escola = varFk_Escola
			
			item.Fk_Rubrica = varFk_Rubrica
			
			item.Irs = varIrs
			
			item.Cga = varCga
			
			item.SegSocial = varSegSocial
			
			item.Adse = varAdse
			
			' CreatedOn and ModifiedOn are stored exactly as passed. Insert does not stamp the
			' current time itself.
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.AplicaTaxaReducao = varAplicaTaxaReducao
			
			item.AplicaTaxaReducao_Default = varAplicaTaxaReducao_Default
			
			item.Inss = varInss
			
			item.INSSValorAcimaDe = varINSSValorAcimaDe
			
			item.Irt = varIrt
			
			item.IRTValorAcimaDe = varIRTValorAcimaDe
			
		    ' Save is given a user name. Inside a web request that is the request user; otherwise
		    ' it is the current thread principal's name.
		    If Web.HttpContext.Current IsNot Nothing Then
			    item.Save(Web.HttpContext.Current.User.Identity.Name)
			Else
			    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
	
		
			
		
		''' <summary>
		''' Updates a record, can be used with the Object Query Builder
		''' </summary>
		Public Shared Sub Update(varPk_RubricaDescontaDesconto As Integer,varFk_Escola As Integer,varFk_Rubrica As Integer,varIrs As Boolean,varCga As Boolean,varSegSocial As Boolean,varAdse As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varAplicaTaxaReducao As Boolean,varAplicaTaxaReducao_Default As Boolean,varInss As Boolean,varINSSValorAcimaDe As Double,varIrt As Boolean,varIRTValorAcimaDe As Double)
			' Builds a detached object rather than loading the existing row. Every column,
			' including CreatedOn and CreatedBy, is therefore overwritten with the arguments, and
			' there is no partial update.
			Dim item As New RubricasDescontaDesconto()
			
				' The key passed here decides which row the save targets.
				item.Pk_RubricaDescontaDesconto = varPk_RubricaDescontaDesconto
			
				item.Fk_Escola = varFk_Escola
			
				item.Fk_Rubrica = varFk_Rubrica
			
				item.Irs = varIrs
			
				item.Cga = varCga
			
				item.SegSocial = varSegSocial
			
				item.Adse = varAdse
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
				item.AplicaTaxaReducao = varAplicaTaxaReducao
			
				item.AplicaTaxaReducao_Default = varAplicaTaxaReducao_Default
			
				item.Inss = varInss
			
				item.INSSValorAcimaDe = varINSSValorAcimaDe
			
				item.Irt = varIrt
			
				item.IRTValorAcimaDe = varIRTValorAcimaDe
			
			' Must come after the constructor and before Save. The parameterless constructor
			' marked the object new, and clearing IsNew is what makes Save treat it as an existing
			' row with this key rather than a new one.
			item.IsNew = False
			' Same user-name source as Insert: the web request user when a request is present,
			' otherwise the thread principal.
			If Web.HttpContext.Current IsNot Nothing Then
			    item.Save(Web.HttpContext.Current.User.Identity.Name)
			Else
			    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		#End Region
		
        
		#Region "Columns Struct"
		''' <summary>
		''' Each accessor in this region returns Schema.Columns at the position its column was added
		''' in GetTableSchema. For example, Fk_EscolaColumn returns index 1 because FK_Escola is the
		''' second Add. Reading any of them builds the schema first if needed.
		''' </summary>
		Public Shared ReadOnly Property Pk_RubricaDescontaDescontoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
        
		''' <summary>
		''' Index 1, the second column added.
		''' </summary>
		Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
        
		Public Shared ReadOnly Property Fk_RubricaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
        
		Public Shared ReadOnly Property IrsColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
        
		Public Shared ReadOnly Property CgaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
        
		Public Shared ReadOnly Property SegSocialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
        
		Public Shared ReadOnly Property AdseColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
        
		''' <summary>
		''' Index 7: the seven columns before it are the key, the two integer columns and the four
		''' flags IRS, CGA, SegSocial and ADSE.
		''' </summary>
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
        
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
        
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
        
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
        
		''' <summary>
		''' Index 11, directly after the four audit columns at 7 to 10.
		''' </summary>
		Public Shared ReadOnly Property AplicaTaxaReducaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
        
		Public Shared ReadOnly Property AplicaTaxaReducao_DefaultColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
        
		Public Shared ReadOnly Property InssColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
        
		Public Shared ReadOnly Property INSSValorAcimaDeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
        
		Public Shared ReadOnly Property IrtColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
        
		''' <summary>
		''' Index 16 is the last of the seventeen columns. A column appended to the schema would
		''' need a new accessor at 17, while one inserted earlier would shift these.
		''' </summary>
		Public Shared ReadOnly Property IRTValorAcimaDeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
        
		#End Region	
		
		#Region "Columns Strings"
	    ''' <summary>
	    ''' Database column names held as shared strings and used as keys by every property. They
	    ''' must match the ColumnName values in GetTableSchema. Several differ from the property
	    ''' names, such as "IRS" for Irs and "FK_Rubrica" for Fk_Rubrica.
	    ''' </summary>
	    Public Structure Columns 
	    
	        ''' <summary>
	        ''' A Visual Basic Structure must declare at least one instance member. Since every name
	        ''' below is Shared, this field fills that requirement.
	        ''' </summary>
	        Dim x As Integer
	        Public Shared Pk_RubricaDescontaDesconto As String ="Pk_RubricaDescontaDesconto"
	        Public Shared Fk_Escola As String ="FK_Escola"
	        Public Shared Fk_Rubrica As String ="FK_Rubrica"
	        Public Shared Irs As String ="IRS"
	        Public Shared Cga As String ="CGA"
	        Public Shared SegSocial As String ="SegSocial"
	        Public Shared Adse As String ="ADSE"
	        Public Shared CreatedOn As String ="CreatedOn"
	        Public Shared CreatedBy As String ="CreatedBy"
	        Public Shared ModifiedOn As String ="ModifiedOn"
	        Public Shared ModifiedBy As String ="ModifiedBy"
	        Public Shared AplicaTaxaReducao As String ="AplicaTaxaReducao"
	        Public Shared AplicaTaxaReducao_Default As String ="AplicaTaxaReducao_Default"
	        ''' <summary>
	        ''' The property is Inss but the key is "INSS". Likewise Irt uses "IRT". These strings,
	        ''' not the property names, are what reach GetColumnValue and SetColumnValue.
	        ''' </summary>
	        Public Shared Inss As String ="INSS"
	        Public Shared INSSValorAcimaDe As String ="INSSValorAcimaDe"
	        Public Shared Irt As String ="IRT"
	        Public Shared IRTValorAcimaDe As String ="IRTValorAcimaDe"
        End Structure
		#End Region	
	End Class
End Namespace
