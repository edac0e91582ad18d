' Maps one row of the VencimentosDescontos table to an object through SubSonic's ActiveRecord base
' class, covering amounts, rates, references to related rows and audit fields. A shared table
' schema is built once on first use and registered with the data provider. Every constructor,
' CreateQuery and the position-indexed column accessors then read that schema. Each typed property
' reads or writes one cell through GetColumnValue and SetColumnValue, addressing it by a name from
' the Columns structure, and a companion HasValue property exposes the NULL state that the typed
' getter hides. The shared Insert and Update methods build a whole record from parameters and save
' it under the current user's name.
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel

Namespace LorroTix.DALPESSOAL
	    ''' <summary>
	    ''' ActiveRecord class which wraps the VencimentosDescontos table.
	    ''' </summary>
        <Serializable()> _
	    Public Class VencimentosDesconto
		    Inherits ActiveRecord(Of VencimentosDesconto)
		    #Region ".ctors and Default Settings"
		    
		    ''' <summary>
		    ''' Creates a blank record. The order matters: the shared schema is set up before
		    ''' defaults are applied, and MarkNew comes last so that a later Save treats the record
		    ''' as an insert.
		    ''' </summary>
		    Public Sub New()
			    SetSQLProps()
			    InitSetDefaults()
			    MarkNew()
		    End Sub
		    
		    ''' <summary>
		    ''' Unlike the parameterless constructor, this one never calls InitSetDefaults. With
		    ''' True it calls ForceDefaults instead. With False the columns get neither kind of
		    ''' default before the record is marked new.
		    ''' </summary>
		    Public Sub New(ByVal useDatabaseDefaults As Boolean)
			    SetSQLProps()
			    If useDatabaseDefaults Then
				    ForceDefaults()
				    End If
			    MarkNew()
		    End Sub
		
		    ''' <summary>
		    ''' Gives the parameterless, key and column-value constructors one shared call site for
		    ''' SetDefaults.
		    ''' </summary>
		    Private Sub InitSetDefaults()
			    SetDefaults()
		    End Sub
		    
		    ''' <summary>
		    ''' Loads an existing row by its primary key value. Defaults are applied first and the
		    ''' loaded values come after them. Unlike the two blank-record constructors, this one
		    ''' does not call MarkNew.
		    ''' </summary>
		    Public Sub New(ByVal keyID As Object)
			    SetSQLProps()
			    InitSetDefaults()
			    LoadByKey(keyID)
		    End Sub
			 
		    ''' <summary>
		    ''' Loads the record whose column named columnName equals columnValue. The name should
		    ''' be one of the Columns strings so that it matches a ColumnName in the schema.
		    ''' </summary>
		    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			    SetSQLProps()
			    InitSetDefaults()
			    LoadByParam(columnName,columnValue)
		    End Sub
		    
		    ''' <summary>
		    ''' Shared entry point used by every constructor and by the Schema property. The actual
		    ''' build and its run-once guard live in GetTableSchema.
		    ''' </summary>
		    Protected Shared Sub SetSQLProps()
			    GetTableSchema()
		    End Sub
		    
		#End Region
		
		    
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Lazy accessor. The first read builds the schema while BaseSchema is still Nothing, so
		''' CreateQuery and the typed column properties work before any instance exists.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
		    Get
                If (BaseSchema Is Nothing) Then
                    SetSQLProps()
                End If
                Return BaseSchema
		    End Get
		End Property
		
        Private Shared Sub GetTableSchema()           
            ' IsSchemaInitialized makes the build a one-time step. Later calls, including the one
            ' from each new instance, return at once and do not touch the provider again.
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosDescontos", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                ' The table is bound to a provider looked up by name from DataService. The same
                ' name string is used at the end of this method to register the schema, so the two
                ' must stay identical.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
                
				Dim colvarPkVencimentoDesconto As New TableSchema.TableColumn(schema)
				' The order of the Columns.Add calls fixes each column's index. The typed column
				' properties further down read Schema.Columns(0) through Schema.Columns(16), so
				' inserting or reordering a column here shifts every one of them.
				colvarPkVencimentoDesconto.ColumnName = "PK_VencimentoDesconto"
				colvarPkVencimentoDesconto.DataType = DbType.Int32
				colvarPkVencimentoDesconto.MaxLength = 0
				' The key is generated by the database on insert. It is the only column declared
				' non-nullable; all the others accept NULL, which is why their properties have
				' HasValue companions.
				colvarPkVencimentoDesconto.AutoIncrement = true
				colvarPkVencimentoDesconto.IsNullable = false
				colvarPkVencimentoDesconto.IsPrimaryKey = true
				colvarPkVencimentoDesconto.IsForeignKey = false
				colvarPkVencimentoDesconto.IsReadOnly = false
				schema.Columns.Add(colvarPkVencimentoDesconto)
				
				Dim colvarFkVencimento As New TableSchema.TableColumn(schema)
				' Like FK_Desconto and FK_PessoalDesconto, this column is declared as a plain
				' nullable Int32 with IsForeignKey False. The schema itself therefore records no
				' relation to another table.
				colvarFkVencimento.ColumnName = "FK_Vencimento"
				colvarFkVencimento.DataType = DbType.Int32
				colvarFkVencimento.MaxLength = 0
				colvarFkVencimento.AutoIncrement = false
				colvarFkVencimento.IsNullable = true
				colvarFkVencimento.IsPrimaryKey = false
				colvarFkVencimento.IsForeignKey = false
				colvarFkVencimento.IsReadOnly = false
				schema.Columns.Add(colvarFkVencimento)
				
				Dim colvarFkDesconto As New TableSchema.TableColumn(schema)
				colvarFkDesconto.ColumnName = "FK_Desconto"
				colvarFkDesconto.DataType = DbType.Int32
				colvarFkDesconto.MaxLength = 0
				colvarFkDesconto.AutoIncrement = false
				colvarFkDesconto.IsNullable = true
				colvarFkDesconto.IsPrimaryKey = false
				colvarFkDesconto.IsForeignKey = false
				colvarFkDesconto.IsReadOnly = false
				schema.Columns.Add(colvarFkDesconto)
				
				Dim colvarValor As New TableSchema.TableColumn(schema)
				colvarValor.ColumnName = "Valor"
				' The amount, rate and incidence columns of this table are all declared
				' DbType.Double with MaxLength 0, since the length only applies to the text
				' columns.
				colvarValor.DataType = DbType.Double
				colvarValor.MaxLength = 0
				colvarValor.AutoIncrement = false
				colvarValor.IsNullable = true
				colvarValor.IsPrimaryKey = false
				colvarValor.IsForeignKey = false
				colvarValor.IsReadOnly = false
				schema.Columns.Add(colvarValor)
				
				Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' MaxLength 255 is the declared size of this text column. The CreatedBy property
				' setter performs no length check of its own.
				colvarCreatedBy.MaxLength = 255
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 255
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarValorDescMultiMoeda As New TableSchema.TableColumn(schema)
				colvarValorDescMultiMoeda.ColumnName = "ValorDesc_MultiMoeda"
				colvarValorDescMultiMoeda.DataType = DbType.Double
				colvarValorDescMultiMoeda.MaxLength = 0
				colvarValorDescMultiMoeda.AutoIncrement = false
				colvarValorDescMultiMoeda.IsNullable = true
				colvarValorDescMultiMoeda.IsPrimaryKey = false
				colvarValorDescMultiMoeda.IsForeignKey = false
				colvarValorDescMultiMoeda.IsReadOnly = false
				schema.Columns.Add(colvarValorDescMultiMoeda)
				
				Dim colvarObsVencDesconto As New TableSchema.TableColumn(schema)
				colvarObsVencDesconto.ColumnName = "ObsVencDesconto"
				colvarObsVencDesconto.DataType = DbType.AnsiString
				' This note column is declared with a limit of 100, shorter than the 255 of the
				' two audit name columns.
				colvarObsVencDesconto.MaxLength = 100
				colvarObsVencDesconto.AutoIncrement = false
				colvarObsVencDesconto.IsNullable = true
				colvarObsVencDesconto.IsPrimaryKey = false
				colvarObsVencDesconto.IsForeignKey = false
				colvarObsVencDesconto.IsReadOnly = false
				schema.Columns.Add(colvarObsVencDesconto)
				
				Dim colvarFkPessoalDesconto As New TableSchema.TableColumn(schema)
				colvarFkPessoalDesconto.ColumnName = "FK_PessoalDesconto"
				colvarFkPessoalDesconto.DataType = DbType.Int32
				colvarFkPessoalDesconto.MaxLength = 0
				colvarFkPessoalDesconto.AutoIncrement = false
				colvarFkPessoalDesconto.IsNullable = true
				colvarFkPessoalDesconto.IsPrimaryKey = false
				colvarFkPessoalDesconto.IsForeignKey = false
				colvarFkPessoalDesconto.IsReadOnly = false
				schema.Columns.Add(colvarFkPessoalDesconto)
				
				Dim colvarValorIncidenciaDoDesconto As New TableSchema.TableColumn(schema)
				colvarValorIncidenciaDoDesconto.ColumnName = "ValorIncidenciaDoDesconto"
				colvarValorIncidenciaDoDesconto.DataType = DbType.Double
				colvarValorIncidenciaDoDesconto.MaxLength = 0
				colvarValorIncidenciaDoDesconto.AutoIncrement = false
				colvarValorIncidenciaDoDesconto.IsNullable = true
				colvarValorIncidenciaDoDesconto.IsPrimaryKey = false
				colvarValorIncidenciaDoDesconto.IsForeignKey = false
				colvarValorIncidenciaDoDesconto.IsReadOnly = false
				schema.Columns.Add(colvarValorIncidenciaDoDesconto)
				
				Dim colvarValorDescontoDaEntidade As New TableSchema.TableColumn(schema)
				colvarValorDescontoDaEntidade.ColumnName = "ValorDescontoDaEntidade"
				colvarValorDescontoDaEntidade.DataType = DbType.Double
				colvarValorDescontoDaEntidade.MaxLength = 0
				colvarValorDescontoDaEntidade.AutoIncrement = false
				colvarValorDescontoDaEntidade.IsNullable = true
				colvarValorDescontoDaEntidade.IsPrimaryKey = false
				colvarValorDescontoDaEntidade.IsForeignKey = false
				colvarValorDescontoDaEntidade.IsReadOnly = false
				schema.Columns.Add(colvarValorDescontoDaEntidade)
				
				Dim colvarTaxaPT As New TableSchema.TableColumn(schema)
				' The ColumnName uses the upper-case suffix PT, while the property, XML attribute
				' and Columns field name use Pt. Only the string value in Columns has to match
				' this name.
				colvarTaxaPT.ColumnName = "Taxa_PT"
				colvarTaxaPT.DataType = DbType.Double
				colvarTaxaPT.MaxLength = 0
				colvarTaxaPT.AutoIncrement = false
				colvarTaxaPT.IsNullable = true
				colvarTaxaPT.IsPrimaryKey = false
				colvarTaxaPT.IsForeignKey = false
				colvarTaxaPT.IsReadOnly = false
				schema.Columns.Add(colvarTaxaPT)
				
				Dim colvarIncidenciaVBPT As New TableSchema.TableColumn(schema)
				colvarIncidenciaVBPT.ColumnName = "IncidenciaVB_PT"
				colvarIncidenciaVBPT.DataType = DbType.Double
				colvarIncidenciaVBPT.MaxLength = 0
				colvarIncidenciaVBPT.AutoIncrement = false
				colvarIncidenciaVBPT.IsNullable = true
				colvarIncidenciaVBPT.IsPrimaryKey = false
				colvarIncidenciaVBPT.IsForeignKey = false
				colvarIncidenciaVBPT.IsReadOnly = false
				schema.Columns.Add(colvarIncidenciaVBPT)
				
				Dim colvarDescontoVBPT As New TableSchema.TableColumn(schema)
				colvarDescontoVBPT.ColumnName = "DescontoVB_PT"
				colvarDescontoVBPT.DataType = DbType.Double
				colvarDescontoVBPT.MaxLength = 0
				colvarDescontoVBPT.AutoIncrement = false
				colvarDescontoVBPT.IsNullable = true
				colvarDescontoVBPT.IsPrimaryKey = false
				colvarDescontoVBPT.IsForeignKey = false
				colvarDescontoVBPT.IsReadOnly = false
				schema.Columns.Add(colvarDescontoVBPT)
				
				Dim colvarDescontoEntidadeVBPT As New TableSchema.TableColumn(schema)
				colvarDescontoEntidadeVBPT.ColumnName = "DescontoEntidadeVB_PT"
				colvarDescontoEntidadeVBPT.DataType = DbType.Double
				colvarDescontoEntidadeVBPT.MaxLength = 0
				colvarDescontoEntidadeVBPT.AutoIncrement = false
				colvarDescontoEntidadeVBPT.IsNullable = true
				colvarDescontoEntidadeVBPT.IsPrimaryKey = false
				colvarDescontoEntidadeVBPT.IsForeignKey = false
				colvarDescontoEntidadeVBPT.IsReadOnly = false
				schema.Columns.Add(colvarDescontoEntidadeVBPT)
				
                ' Publishes the finished table to the shared BaseSchema that the Schema property
                ' checks. The table is then added to the provider under its table name.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosDescontos",schema)
            End If
        End Sub
        
        ''' <summary>
        ''' Going through Schema means that building a query first triggers the schema build, so
        ''' this works even if no instance has ever been created.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
        
#End Region

	    	
	    #Region "Props"
	    
		''' <summary>
		''' The key is read as a plain Integer rather than a nullable one, because the schema
		''' declares this column non-nullable. It therefore has no HasValue companion.
		''' </summary>
		<XmlAttribute("Pk_VencimentoDesconto")> _
		Public Property Pk_VencimentoDesconto() As Integer		
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoDesconto)
		End Get
		Set
			SetColumnValue(Columns.Pk_VencimentoDesconto, value)
		End Set
		End Property
		
		''' <summary>
		''' Reads the nullable cell and maps NULL to 0, so a 0 returned here cannot be told apart
		''' from a stored 0 without Fk_VencimentoHasValue. The setter always stores a real value;
		''' clearing the cell to NULL goes through the HasValue property.
		''' </summary>
		<XmlAttribute("Fk_Vencimento")> _
		Public Property Fk_Vencimento() As Integer		
		Get
		    Dim ret as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
		    Return if (ret.HasValue, ret.Value,0)
		End Get
		Set (Byval varFk_Vencimento as Integer)
			SetColumnValue(Columns.Fk_Vencimento, varFk_Vencimento)
		End Set
		End Property
		
		''' <summary>
		''' XmlIgnore keeps this flag out of XML serialization. After an XML round trip, a NULL
		''' reference therefore comes back as the 0 written by the Fk_Vencimento attribute.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_VencimentoHasValue() As Boolean		
		Get
		    Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
            Return ret.HasValue
		End Get
		Set (Byval has as Boolean)
		    ' Setting False clears the cell to Nothing. Setting True fills it with 0 only when it
		    ' is currently NULL, and an existing value such as 42 is left untouched. Example:
		    ' starting from NULL, setting True makes Fk_Vencimento read 0 and the flag read True.
		    Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
		    If (Not has) Then
		        SetColumnValue(Columns.Fk_Vencimento,Nothing)
		    ElseIf (has And Not ret.HasValue) Then
		        SetColumnValue(Columns.Fk_Vencimento,0)
		    End If
		End Set
		End Property
		
		''' <summary>
		''' Uses the same NULL-to-0 mapping as Fk_Vencimento. Check Fk_DescontoHasValue to see
		''' whether the reference is really set.
		''' </summary>
		<XmlAttribute("Fk_Desconto")> _
		Public Property Fk_Desconto() As Integer		
		Get
		    Dim ret as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Desconto)
		    Return if (ret.HasValue, ret.Value,0)
		End Get
		Set (Byval varFk_Desconto as Integer)
			SetColumnValue(Columns.Fk_Desconto, varFk_Desconto)
		End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_DescontoHasValue() As Boolean		
		Get
		    Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Desconto)
            Return ret.HasValue
		End Get
		Set (Byval has as Boolean)
		    ' Follows the same rules as the other HasValue setters: False stores Nothing, and True
		    ' stores 0 only when the cell is NULL.
		    Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Desconto)
		    If (Not has) Then
		        SetColumnValue(Columns.Fk_Desconto,Nothing)
		    ElseIf (has And Not ret.HasValue) Then
		        SetColumnValue(Columns.Fk_Desconto,0)
		    End If
		End Set
		End Property
		
		''' <summary>
		''' Returns 0.0 when the cell is NULL. Together with ValorHasValue, a caller can tell an
		''' explicit zero amount from a missing one.
		''' </summary>
		<XmlAttribute("Valor")> _
		Public Property Valor() As Double		
		Get
		    Dim ret as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
		    Return if (ret.HasValue, ret.Value,0)
		End Get
		Set (Byval varValor as Double)
			SetColumnValue(Columns.Valor, varValor)
		End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorHasValue() As Boolean		
		Get
		    Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
            Return ret.HasValue
		End Get
		Set (Byval has as Boolean)
		    ' Turning the flag on over NULL stores 0 instead of leaving NULL. For example, a NULL
		    ' Valor becomes 0.0 in the row on the next save.
		    Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
		    If (Not has) Then
		        SetColumnValue(Columns.Valor,Nothing)
		    ElseIf (has And Not ret.HasValue) Then
		        SetColumnValue(Columns.Valor,0)
		    End If
		End Set
		End Property
		
		''' <summary>
		''' Date columns return 1 January 1900 when the cell is NULL, so that date may mean NULL
		''' rather than a stored value. Check CreatedOnHasValue to tell the two apart.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime		
		Get
		    Dim ret as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
		    Return if (ret.HasValue, ret.Value,new DateTime(1900,1,1))
		End Get
		Set (Byval varCreatedOn as DateTime)
			SetColumnValue(Columns.CreatedOn, varCreatedOn)
		End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean		
		Get
		    Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            Return ret.HasValue
		End Get
		Set (Byval has as Boolean)
		    ' Turning the flag on over a NULL date writes 1 January 1900, the same value the
		    ' getter already reports for NULL. The getter result stays the same and only HasValue
		    ' changes.
		    Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
		    If (Not has) Then
		        SetColumnValue(Columns.CreatedOn,Nothing)
		    ElseIf (has And Not ret.HasValue) Then
		        SetColumnValue(Columns.CreatedOn,New DateTime(1900,1,1))
		    End If
		End Set
		End Property
		
		''' <summary>
		''' The string columns have no HasValue companion. A NULL cell is returned as whatever
		''' GetColumnValue yields for it and is not mapped to an empty string here.
		''' </summary>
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
		''' Uses the same 1 January 1900 mapping for NULL as CreatedOn, with ModifiedOnHasValue
		''' telling a real date from an empty cell.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime		
		Get
		    Dim ret as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
		    Return if (ret.HasValue, ret.Value,new DateTime(1900,1,1))
		End Get
		Set (Byval varModifiedOn as DateTime)
			SetColumnValue(Columns.ModifiedOn, varModifiedOn)
		End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean		
		Get
		    Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            Return ret.HasValue
		End Get
		Set (Byval has as Boolean)
		    ' Follows the same rules as CreatedOnHasValue: 1 January 1900 is written when the flag
		    ' is switched on over NULL, and Nothing is written when it is switched off.
		    Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
		    If (Not has) Then
		        SetColumnValue(Columns.ModifiedOn,Nothing)
		    ElseIf (has And Not ret.HasValue) Then
		        SetColumnValue(Columns.ModifiedOn,New DateTime(1900,1,1))
		    End If
		End Set
		End Property
		
		''' <summary>
		''' The value is returned and stored as given, with no trimming and no check against the 255
		''' length declared in the schema.
		''' </summary>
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
		''' Backs the ValorDesc_MultiMoeda column. As with the other Double properties, NULL reads
		''' as 0.0.
		''' </summary>
		<XmlAttribute("ValorDesc_MultiMoeda")> _
		Public Property ValorDesc_MultiMoeda() As Double		
		Get
		    Dim ret as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDesc_MultiMoeda)
		    Return if (ret.HasValue, ret.Value,0)
		End Get
		Set (Byval varValorDesc_MultiMoeda as Double)
			SetColumnValue(Columns.ValorDesc_MultiMoeda, varValorDesc_MultiMoeda)
		End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorDesc_MultiMoedaHasValue() As Boolean		
		Get
		    Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDesc_MultiMoeda)
            Return ret.HasValue
		End Get
		Set (Byval has as Boolean)
		    ' Setting True over NULL stores 0.0, and setting False clears the amount back to NULL.
		    Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDesc_MultiMoeda)
		    If (Not has) Then
		        SetColumnValue(Columns.ValorDesc_MultiMoeda,Nothing)
		    ElseIf (has And Not ret.HasValue) Then
		        SetColumnValue(Columns.ValorDesc_MultiMoeda,0)
		    End If
		End Set
		End Property
		
		''' <summary>
		''' The schema declares a 100 character limit, but this property passes the string through
		''' unchecked, and the value may be Nothing.
		''' </summary>
		<XmlAttribute("ObsVencDesconto")> _
		Public Property ObsVencDesconto() As String		
		Get
			Return GetColumnValue(Of String)(Columns.ObsVencDesconto)
		End Get
		Set
			SetColumnValue(Columns.ObsVencDesconto, value)
		End Set
		End Property
		
		''' <summary>
		''' The property name differs in case from the column FK_PessoalDesconto. The Columns field
		''' supplies the exact column name the accessors use.
		''' </summary>
		<XmlAttribute("Fk_PessoalDesconto")> _
		Public Property Fk_PessoalDesconto() As Integer		
		Get
		    Dim ret as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalDesconto)
		    Return if (ret.HasValue, ret.Value,0)
		End Get
		Set (Byval varFk_PessoalDesconto as Integer)
			SetColumnValue(Columns.Fk_PessoalDesconto, varFk_PessoalDesconto)
		End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_PessoalDescontoHasValue() As Boolean		
		Get
		    Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalDesconto)
            Return ret.HasValue
		End Get
		Set (Byval has as Boolean)
		    ' Has the same flag semantics as Fk_VencimentoHasValue: False stores Nothing, and True
		    ' stores 0 only when the cell is NULL.
		    Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalDesconto)
		    If (Not has) Then
		        SetColumnValue(Columns.Fk_PessoalDesconto,Nothing)
		    ElseIf (has And Not ret.HasValue) Then
		        SetColumnValue(Columns.Fk_PessoalDesconto,0)
		    End If
		End Set
		End Property
		
		''' <summary>
		''' Returns 0.0 for a NULL incidence value. Use ValorIncidenciaDoDescontoHasValue when zero
		''' and missing must be treated differently.
		''' </summary>
		<XmlAttribute("ValorIncidenciaDoDesconto")> _
		Public Property ValorIncidenciaDoDesconto() As Double		
		Get
		    Dim ret as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorIncidenciaDoDesconto)
		    Return if (ret.HasValue, ret.Value,0)
		End Get
		Set (Byval varValorIncidenciaDoDesconto as Double)
			SetColumnValue(Columns.ValorIncidenciaDoDesconto, varValorIncidenciaDoDesconto)
		End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorIncidenciaDoDescontoHasValue() As Boolean		
		Get
		    Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorIncidenciaDoDesconto)
            Return ret.HasValue
		End Get
		Set (Byval has as Boolean)
		    Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorIncidenciaDoDesconto)
		    If (Not has) Then
		        SetColumnValue(Columns.ValorIncidenciaDoDesconto,Nothing)
		    ElseIf (has And Not ret.HasValue) Then
		        SetColumnValue(Columns.ValorIncidenciaDoDesconto,0)
		    End If
		End Set
		End Property
		
		''' <summary>
		''' Uses the same NULL-to-0.0 mapping as the other Double columns, with
		''' ValorDescontoDaEntidadeHasValue exposing the real NULL state.
		''' </summary>
		<XmlAttribute("ValorDescontoDaEntidade")> _
		Public Property ValorDescontoDaEntidade() As Double		
		Get
		    Dim ret as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDescontoDaEntidade)
		    Return if (ret.HasValue, ret.Value,0)
		End Get
		Set (Byval varValorDescontoDaEntidade as Double)
			SetColumnValue(Columns.ValorDescontoDaEntidade, varValorDescontoDaEntidade)
		End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorDescontoDaEntidadeHasValue() As Boolean		
		Get
		    Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDescontoDaEntidade)
            Return ret.HasValue
		End Get
		Set (Byval has as Boolean)
		    Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDescontoDaEntidade)
		    If (Not has) Then
		        SetColumnValue(Columns.ValorDescontoDaEntidade,Nothing)
		    ElseIf (has And Not ret.HasValue) Then
		        SetColumnValue(Columns.ValorDescontoDaEntidade,0)
		    End If
		End Set
		End Property
		
		''' <summary>
		''' Returns 0.0 for NULL, so a zero rate and an unset rate look the same here.
		''' Taxa_PtHasValue tells them apart.
		''' </summary>
		<XmlAttribute("Taxa_Pt")> _
		Public Property Taxa_Pt() As Double		
		Get
		    Dim ret as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Taxa_Pt)
		    Return if (ret.HasValue, ret.Value,0)
		End Get
		Set (Byval varTaxa_Pt as Double)
			SetColumnValue(Columns.Taxa_Pt, varTaxa_Pt)
		End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Taxa_PtHasValue() As Boolean		
		Get
		    Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Taxa_Pt)
            Return ret.HasValue
		End Get
		Set (Byval has as Boolean)
		    Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Taxa_Pt)
		    If (Not has) Then
		        SetColumnValue(Columns.Taxa_Pt,Nothing)
		    ElseIf (has And Not ret.HasValue) Then
		        SetColumnValue(Columns.Taxa_Pt,0)
		    End If
		End Set
		End Property
		
		''' <summary>
		''' Backs the IncidenciaVB_PT column. The XML attribute name IncidenciaVB_Pt differs from
		''' that column name only in case.
		''' </summary>
		<XmlAttribute("IncidenciaVB_Pt")> _
		Public Property IncidenciaVB_Pt() As Double		
		Get
		    Dim ret as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IncidenciaVB_Pt)
		    Return if (ret.HasValue, ret.Value,0)
		End Get
		Set (Byval varIncidenciaVB_Pt as Double)
			SetColumnValue(Columns.IncidenciaVB_Pt, varIncidenciaVB_Pt)
		End Set
		End Property
		
		<XmlIgnore()> _
		Public Property IncidenciaVB_PtHasValue() As Boolean		
		Get
		    Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IncidenciaVB_Pt)
            Return ret.HasValue
		End Get
		Set (Byval has as Boolean)
		    Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IncidenciaVB_Pt)
		    If (Not has) Then
		        SetColumnValue(Columns.IncidenciaVB_Pt,Nothing)
		    ElseIf (has And Not ret.HasValue) Then
		        SetColumnValue(Columns.IncidenciaVB_Pt,0)
		    End If
		End Set
		End Property
		
		''' <summary>
		''' Returns 0.0 for a NULL cell, like the other Double properties. The setter cannot store
		''' NULL; use DescontoVB_PtHasValue for that.
		''' </summary>
		<XmlAttribute("DescontoVB_Pt")> _
		Public Property DescontoVB_Pt() As Double		
		Get
		    Dim ret as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoVB_Pt)
		    Return if (ret.HasValue, ret.Value,0)
		End Get
		Set (Byval varDescontoVB_Pt as Double)
			SetColumnValue(Columns.DescontoVB_Pt, varDescontoVB_Pt)
		End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DescontoVB_PtHasValue() As Boolean		
		Get
		    Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoVB_Pt)
            Return ret.HasValue
		End Get
		Set (Byval has as Boolean)
		    Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoVB_Pt)
		    If (Not has) Then
		        SetColumnValue(Columns.DescontoVB_Pt,Nothing)
		    ElseIf (has And Not ret.HasValue) Then
		        SetColumnValue(Columns.DescontoVB_Pt,0)
		    End If
		End Set
		End Property
		
		''' <summary>
		''' The last of the sixteen data properties. Its column sits at index 16 in the schema,
		''' after the key at index 0.
		''' </summary>
		<XmlAttribute("DescontoEntidadeVB_Pt")> _
		Public Property DescontoEntidadeVB_Pt() As Double		
		Get
		    Dim ret as Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoEntidadeVB_Pt)
		    Return if (ret.HasValue, ret.Value,0)
		End Get
		Set (Byval varDescontoEntidadeVB_Pt as Double)
			SetColumnValue(Columns.DescontoEntidadeVB_Pt, varDescontoEntidadeVB_Pt)
		End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DescontoEntidadeVB_PtHasValue() As Boolean		
		Get
		    Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoEntidadeVB_Pt)
            Return ret.HasValue
		End Get
		Set (Byval has as Boolean)
		    ' Follows the same rules as the other numeric flags: switching off writes Nothing, and
		    ' switching on over NULL writes 0.0.
		    Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoEntidadeVB_Pt)
		    If (Not has) Then
		        SetColumnValue(Columns.DescontoEntidadeVB_Pt,Nothing)
		    ElseIf (has And Not ret.HasValue) Then
		        SetColumnValue(Columns.DescontoEntidadeVB_Pt,0)
		    End If
		End Set
		End Property
		
	#End Region
    
	#Region "ActiveRecord Support"
	    
		#Region "Add/Insert"
		'INSERT METHOD
		    
		Public Shared Sub Insert(varFk_Vencimento As Integer, varFk_Desconto As Integer, varValor As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varValorDesc_MultiMoeda As Double, varObsVencDesconto As String, varFk_PessoalDesconto As Integer, varValorIncidenciaDoDesconto As Double, varValorDescontoDaEntidade As Double, varTaxa_Pt As Double, varIncidenciaVB_Pt As Double, varDescontoVB_Pt As Double, varDescontoEntidadeVB_Pt As Double)
			' Using the parameterless constructor applies defaults and marks the record new, so
			' the Save below inserts a row. Every column except the database-generated key is
			' assigned from the parameters. Because the numeric and date parameters are value
			' types, Insert never writes NULL to those columns; only the string parameters can be
			' Nothing.
			Dim item As New VencimentosDesconto()
			
			item.Fk_Vencimento = varFk_Vencimento
			
			item.Fk_Desconto = varFk_Desconto
			
			item.Valor = varValor
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.ValorDesc_MultiMoeda = varValorDesc_MultiMoeda
			
			item.ObsVencDesconto = varObsVencDesconto
			
			item.Fk_PessoalDesconto = varFk_PessoalDesconto
			
			item.ValorIncidenciaDoDesconto = varValorIncidenciaDoDesconto
			
			item.ValorDescontoDaEntidade = varValorDescontoDaEntidade
			
			item.Taxa_Pt = varTaxa_Pt
			
			item.IncidenciaVB_Pt = varIncidenciaVB_Pt
			
			item.DescontoVB_Pt = varDescontoVB_Pt
			
			item.DescontoEntidadeVB_Pt = varDescontoEntidadeVB_Pt
			
		
		    ' The audit user name comes from the web request's user when the code runs inside an
		    ' ASP.NET request, and from the current thread's principal otherwise. Either way, Save
		    ' receives only the name string.
		    If System.Web.HttpContext.Current IsNot Nothing Then
	            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	        Else
	            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	        End If
		End Sub
		
		#End Region
		
		#Region "Update"
	    'UPDATE METHOD
	    
		Public Shared Sub Update(varPk_VencimentoDesconto As Integer, varFk_Vencimento As Integer, varFk_Desconto As Integer, varValor As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varValorDesc_MultiMoeda As Double, varObsVencDesconto As String, varFk_PessoalDesconto As Integer, varValorIncidenciaDoDesconto As Double, varValorDescontoDaEntidade As Double, varTaxa_Pt As Double, varIncidenciaVB_Pt As Double, varDescontoVB_Pt As Double, varDescontoEntidadeVB_Pt As Double)
			' Update does not load the existing row. It builds a detached object from the
			' parameters alone, so every column, including CreatedOn and CreatedBy, is set to what
			' the caller passes, and no nullable numeric or date column can be left NULL this way.
			Dim item As New VencimentosDesconto()
			
				' The key identifies the row that the Save below updates.
				item.Pk_VencimentoDesconto = varPk_VencimentoDesconto
			
				item.Fk_Vencimento = varFk_Vencimento
			
				item.Fk_Desconto = varFk_Desconto
			
				item.Valor = varValor
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
				item.ValorDesc_MultiMoeda = varValorDesc_MultiMoeda
			
				item.ObsVencDesconto = varObsVencDesconto
			
				item.Fk_PessoalDesconto = varFk_PessoalDesconto
			
				item.ValorIncidenciaDoDesconto = varValorIncidenciaDoDesconto
			
				item.ValorDescontoDaEntidade = varValorDescontoDaEntidade
			
				item.Taxa_Pt = varTaxa_Pt
			
				item.IncidenciaVB_Pt = varIncidenciaVB_Pt
			
				item.DescontoVB_Pt = varDescontoVB_Pt
			
				item.DescontoEntidadeVB_Pt = varDescontoEntidadeVB_Pt
			
			' The constructor marked the object new. Clearing IsNew makes Save update the row with
			' this key instead of inserting a new one.
			item.IsNew = False
			
		    
		    ' Uses the same user name lookup as Insert, preferring the ASP.NET request user when a
		    ' request context exists and falling back to the thread principal.
		    If System.Web.HttpContext.Current IsNot Nothing Then
	            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	        Else
	            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	        End If
		End Sub
	
		#End Region
		
	#End Region
		
	#Region "Typed Columns"
	''' <summary>
	''' Index 0 matches the first Columns.Add in GetTableSchema. Each accessor below relies on that
	''' order; for example, ValorColumn returns index 3 only because Valor is the fourth column
	''' added.
	''' </summary>
	Public Shared ReadOnly Property Pk_VencimentoDescontoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_DescontoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
		Get
			' Reading Schema here builds the schema on demand, so these accessors need no instance
			' and no earlier constructor call.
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
	
	Public Shared ReadOnly Property ValorDesc_MultiMoedaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property
	
	Public Shared ReadOnly Property ObsVencDescontoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_PessoalDescontoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(10)
		End Get
	End Property
	
	Public Shared ReadOnly Property ValorIncidenciaDoDescontoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(11)
		End Get
	End Property
	
	Public Shared ReadOnly Property ValorDescontoDaEntidadeColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(12)
		End Get
	End Property
	
	Public Shared ReadOnly Property Taxa_PtColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(13)
		End Get
	End Property
	
	Public Shared ReadOnly Property IncidenciaVB_PtColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(14)
		End Get
	End Property
	
	Public Shared ReadOnly Property DescontoVB_PtColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(15)
		End Get
	End Property
	
	Public Shared ReadOnly Property DescontoEntidadeVB_PtColumn() As TableSchema.TableColumn
		Get
			' Index 16 is the final entry. The collection holds 17 columns, the key included.
			Return Schema.Columns(16)
		End Get
	End Property	
	#End Region	
	
	#Region "Columns Struct"
	''' <summary>
	''' The shared strings hold the exact database column names used by every property accessor.
	''' They must equal the ColumnName values set in GetTableSchema.
	''' </summary>
	Public Structure Columns
		Public x As Int32
		Public Shared Pk_VencimentoDesconto As String = "PK_VencimentoDesconto"
		Public Shared Fk_Vencimento As String = "FK_Vencimento"
		Public Shared Fk_Desconto As String = "FK_Desconto"
		Public Shared Valor As String = "Valor"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
		Public Shared ValorDesc_MultiMoeda As String = "ValorDesc_MultiMoeda"
		Public Shared ObsVencDesconto As String = "ObsVencDesconto"
		Public Shared Fk_PessoalDesconto As String = "FK_PessoalDesconto"
		Public Shared ValorIncidenciaDoDesconto As String = "ValorIncidenciaDoDesconto"
		Public Shared ValorDescontoDaEntidade As String = "ValorDescontoDaEntidade"
		''' <summary>
		''' Field names follow the property spelling, while the values follow the database spelling.
		''' For example, Taxa_Pt holds Taxa_PT, and Fk_Vencimento holds FK_Vencimento.
		''' </summary>
		Public Shared Taxa_Pt As String = "Taxa_PT"
		Public Shared IncidenciaVB_Pt As String = "IncidenciaVB_PT"
		Public Shared DescontoVB_Pt As String = "DescontoVB_PT"
		Public Shared DescontoEntidadeVB_Pt As String = "DescontoEntidadeVB_PT"
	End Structure	
	#End Region
	
End Class
End Namespace
