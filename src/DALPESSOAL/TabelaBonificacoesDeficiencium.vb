' Maps one row of the dbo TabelaBonificacoesDeficiencia table, reached through the
' SubSonicProviderInovarPessoal data provider, onto a SubSonic ActiveRecord with one typed
' property per column. The shared table schema is built on demand, when an instance is constructed
' or Schema is first read, and is registered with that provider; constructors, queries and the
' column accessors all read it. Properties read and write column values by the names held in the
' nested Columns structure. Nullable numeric and date columns pair a value property, which hides
' null behind a fallback, with a HasValue flag that exposes or sets the null. The shared Insert
' and Update methods build a record from plain arguments and save it under the current user's
' name.
Imports System 
Imports System.Data 
#If Not SubSonic_DisableSystemXml
Imports System.Xml.Serialization 
#End If
Imports System.ComponentModel 
Imports System.ComponentModel.DataAnnotations 
Imports SubSonic.Schema 
Imports SubSonic.DataService 
Imports SubSonic.SqlGeneration.Schema 
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the TabelaBonificacoesDeficiencia 
    ''' table.
    ''' </summary>
    <Serializable()>
    Public Class TabelaBonificacoesDeficiencium
        Inherits ActiveRecord(Of TabelaBonificacoesDeficiencium)

#Region "Constructors"
        ''' <summary>
        ''' Creates an unsaved record: the schema is prepared before SetDefaults runs, and MarkNew
        ''' flags the record so a later Save inserts a row rather than updating one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this skips SetDefaults; True calls ForceDefaults
        ''' instead, and False applies no defaults at all before MarkNew.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Used by the constructors that apply defaults; in the two loading constructors it runs
        ''' before the load, so any loaded values come after the defaults.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value, with defaults set first.
        ''' </summary>
        Public Sub New(keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by matching one column, named as in Columns (for example Columns.AnoCivil),
        ''' against columnValue.
        ''' </summary>
        Public Sub New(columnName As String, columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName,columnValue)
        End Sub

        ''' <summary>
        ''' Each of the four constructors calls this first, so the schema exists before defaults or
        ''' loading touch column metadata.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
           GetTableSchema()
        End Sub
#End Region

#Region "Schema and Query Accessor"

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' A Nothing BaseSchema triggers the build here, so shared callers such as
                ' CreateQuery and the column accessors work even before any instance has been
                ' constructed.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema() 
            ' Skipped once the base class reports the schema initialized, so repeated constructor
            ' calls do not rebuild or re-register it.
            If(Not IsSchemaInitialized)Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("TabelaBonificacoesDeficiencia", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"

			' The order of the Columns.Add calls fixes the indexes used by the shared column
			' accessors further down, from the key at 0 to ModifiedBy at 10; inserting or
			' reordering an Add shifts those accessors.
			Dim colvarPkTabelaBonificacaoDeficiencia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkTabelaBonificacaoDeficiencia.ColumnName = "Pk_TabelaBonificacaoDeficiencia"
            colvarPkTabelaBonificacaoDeficiencia.DataType = DbType.Int32
            colvarPkTabelaBonificacaoDeficiencia.MaxLength = 0
            ' The key is generated by the database as an auto-increment value, and it is the only
            ' column declared not nullable.
            colvarPkTabelaBonificacaoDeficiencia.AutoIncrement = true
            colvarPkTabelaBonificacaoDeficiencia.IsNullable = false
            colvarPkTabelaBonificacaoDeficiencia.IsPrimaryKey = true
            colvarPkTabelaBonificacaoDeficiencia.IsForeignKey = false
            colvarPkTabelaBonificacaoDeficiencia.IsReadOnly = false

            schema.Columns.Add(colvarPkTabelaBonificacaoDeficiencia)

            Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The database column name is capitalized FK_Escola, matched by Columns.Fk_Escola,
            ' while the property and its XML attribute are spelled Fk_Escola.
            colvarFkEscola.ColumnName = "FK_Escola"
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = false
            colvarFkEscola.IsNullable = true
            colvarFkEscola.IsPrimaryKey = false
            colvarFkEscola.IsForeignKey = false
            colvarFkEscola.IsReadOnly = false

            schema.Columns.Add(colvarFkEscola)

            Dim colvarAnoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoCivil.ColumnName = "AnoCivil"
            colvarAnoCivil.DataType = DbType.Int32
            colvarAnoCivil.MaxLength = 0
            colvarAnoCivil.AutoIncrement = false
            colvarAnoCivil.IsNullable = true
            colvarAnoCivil.IsPrimaryKey = false
            colvarAnoCivil.IsForeignKey = false
            colvarAnoCivil.IsReadOnly = false

            schema.Columns.Add(colvarAnoCivil)

            Dim colvarLimiteInferior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLimiteInferior.ColumnName = "LimiteInferior"
            ' Both limits and Valor are stored as Double and surface through Double properties.
            colvarLimiteInferior.DataType = DbType.Double
            colvarLimiteInferior.MaxLength = 0
            colvarLimiteInferior.AutoIncrement = false
            colvarLimiteInferior.IsNullable = true
            colvarLimiteInferior.IsPrimaryKey = false
            colvarLimiteInferior.IsForeignKey = false
            colvarLimiteInferior.IsReadOnly = false

            schema.Columns.Add(colvarLimiteInferior)

            Dim colvarLimiteSuperior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLimiteSuperior.ColumnName = "LimiteSuperior"
            colvarLimiteSuperior.DataType = DbType.Double
            colvarLimiteSuperior.MaxLength = 0
            colvarLimiteSuperior.AutoIncrement = false
            colvarLimiteSuperior.IsNullable = true
            colvarLimiteSuperior.IsPrimaryKey = false
            colvarLimiteSuperior.IsForeignKey = false
            colvarLimiteSuperior.IsReadOnly = false

            schema.Columns.Add(colvarLimiteSuperior)

			Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDescricao.ColumnName = "Descricao"
            ' AnsiString with MaxLength 255 describes non-Unicode text of at most 255 characters;
            ' CreatedBy and ModifiedBy below are limited to 50.
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = 255
            colvarDescricao.AutoIncrement = false
            colvarDescricao.IsNullable = true
            colvarDescricao.IsPrimaryKey = false
            colvarDescricao.IsForeignKey = false
            colvarDescricao.IsReadOnly = false

            schema.Columns.Add(colvarDescricao)

            Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValor.ColumnName = "Valor"
            colvarValor.DataType = DbType.Double
            colvarValor.MaxLength = 0
            colvarValor.AutoIncrement = false
            colvarValor.IsNullable = true
            colvarValor.IsPrimaryKey = false
            colvarValor.IsForeignKey = false
            colvarValor.IsReadOnly = false

            schema.Columns.Add(colvarValor)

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

            ' Stored as the shared BaseSchema and then registered with the same provider under the
            ' table name, so that provider can resolve the table when queries are built later.
            BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("TabelaBonificacoesDeficiencia",schema)
            End If
        End Sub

        ''' <summary>
        ''' Starts a query against this table using the on-demand schema.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

		<XmlAttribute("Pk_TabelaBonificacaoDeficiencia")>
        Public Property Pk_TabelaBonificacaoDeficiencia() As Integer
            Get
                ' The key column is not nullable, so it is read directly as Integer, without the
                ' null fallback the other numeric columns use.
                Return GetColumnValue(Of Integer)(Columns.Pk_TabelaBonificacaoDeficiencia)
            End Get
            Set(Value As Integer)
				SetColumnValue(Columns.Pk_TabelaBonificacaoDeficiencia, Value)
				
			End Set
        End Property


		<XmlAttribute("Fk_Escola")>
        Public Property Fk_Escola() As Integer
            Get
                Dim varFk_Escola = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
                ' Null becomes 0, so a stored 0 and a missing value look the same here;
                ' Fk_EscolaHasValue tells them apart.
                Return (If(varFk_Escola Is Nothing, 0, varFk_Escola.Value))
            End Get

            Set(Value As Integer)
				' Always writes a concrete number; clearing the column to null goes through
				' Fk_EscolaHasValue.
				SetColumnValue(Columns.Fk_Escola, Value)
				
			End Set
        End Property
		''' <summary>
		''' XmlIgnore keeps this flag out of XML serialization, so a null column is serialized
		''' through the Fk_Escola attribute as 0.
		''' </summary>
		<XmlIgnore()>
		Public Property Fk_EscolaHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing
			End Get
			Set(Value as Boolean)
				Dim varFk_Escola = GetColumnValue(Of Nullable(Of integer))(Columns.Fk_Escola)
				' False writes null; True leaves an existing value alone and fills only a null
				' with 0. Example: null then True gives 0, but 12 then True stays 12.
				If not Value
				SetColumnValue(Columns.Fk_Escola, Nothing)
				ElseIf Value and varFk_Escola Is Nothing
				SetColumnValue(Columns.Fk_Escola, 0)
				End If
			End Set
		End Property
		

		<XmlAttribute("AnoCivil")>
        Public Property AnoCivil() As Integer
            Get
                Dim varAnoCivil = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
                ' Same null-to-0 rule as Fk_Escola; AnoCivilHasValue distinguishes null from a
                ' stored 0.
                Return (If(varAnoCivil Is Nothing, 0, varAnoCivil.Value))
            End Get

            Set(Value As Integer)
				SetColumnValue(Columns.AnoCivil, Value)
				
			End Set
        End Property
		<XmlIgnore()>
		Public Property AnoCivilHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil) Is Nothing
			End Get
			Set(Value as Boolean)
				Dim varAnoCivil = GetColumnValue(Of Nullable(Of integer))(Columns.AnoCivil)
				If not Value
				SetColumnValue(Columns.AnoCivil, Nothing)
				ElseIf Value and varAnoCivil Is Nothing
				SetColumnValue(Columns.AnoCivil, 0)
				End If
			End Set
		End Property
		

		<XmlAttribute("LimiteInferior")>
        Public Property LimiteInferior() As Double
            Get
                Dim varLimiteInferior = GetColumnValue(Of Nullable(Of Double))(Columns.LimiteInferior)
                ' Null reads as 0, so with both limits null, LimiteInferior and LimiteSuperior
                ' both read 0; check the HasValue flags before comparing them.
                Return (If(varLimiteInferior Is Nothing, 0, varLimiteInferior.Value))
            End Get

            Set(Value As Double)
				SetColumnValue(Columns.LimiteInferior, Value)
				
			End Set
        End Property
		<XmlIgnore()>
		Public Property LimiteInferiorHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Double))(Columns.LimiteInferior) Is Nothing
			End Get
			Set(Value as Boolean)
				Dim varLimiteInferior = GetColumnValue(Of Nullable(Of double))(Columns.LimiteInferior)
				If not Value
				SetColumnValue(Columns.LimiteInferior, Nothing)
				ElseIf Value and varLimiteInferior Is Nothing
				' Turning the flag on for a null lower limit stores 0, which the getter then
				' returns as a real value.
				SetColumnValue(Columns.LimiteInferior, 0)
				End If
			End Set
		End Property
		

		<XmlAttribute("LimiteSuperior")>
        Public Property LimiteSuperior() As Double
            Get
                Dim varLimiteSuperior = GetColumnValue(Of Nullable(Of Double))(Columns.LimiteSuperior)
                Return (If(varLimiteSuperior Is Nothing, 0, varLimiteSuperior.Value))
            End Get

            Set(Value As Double)
				SetColumnValue(Columns.LimiteSuperior, Value)
				
			End Set
        End Property
		<XmlIgnore()>
		Public Property LimiteSuperiorHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Double))(Columns.LimiteSuperior) Is Nothing
			End Get
			Set(Value as Boolean)
				Dim varLimiteSuperior = GetColumnValue(Of Nullable(Of double))(Columns.LimiteSuperior)
				If not Value
				SetColumnValue(Columns.LimiteSuperior, Nothing)
				ElseIf Value and varLimiteSuperior Is Nothing
				SetColumnValue(Columns.LimiteSuperior, 0)
				End If
			End Set
		End Property
		

		<XmlAttribute("Descricao")>
        Public Property Descricao() As String
            Get
                ' Unlike the numeric columns, no fallback is applied to the text value.
                Return GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set(Value As String)
				SetColumnValue(Columns.Descricao, Value)
				
			End Set
        End Property


		<XmlAttribute("Valor")>
        Public Property Valor() As Double
            Get
                Dim varValor = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
                ' Null reads as 0, like the limits; ValorHasValue is the only way to see whether a
                ' value was stored.
                Return (If(varValor Is Nothing, 0, varValor.Value))
            End Get

            Set(Value As Double)
				SetColumnValue(Columns.Valor, Value)
				
			End Set
        End Property
		<XmlIgnore()>
		Public Property ValorHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Valor) Is Nothing
			End Get
			Set(Value as Boolean)
				Dim varValor = GetColumnValue(Of Nullable(Of double))(Columns.Valor)
				If not Value
				SetColumnValue(Columns.Valor, Nothing)
				ElseIf Value and varValor Is Nothing
				SetColumnValue(Columns.Valor, 0)
				End If
			End Set
		End Property
		

		<XmlAttribute("CreatedOn")>
        Public Property CreatedOn() As DateTime
            Get
                Dim varCreatedOn = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                ' A null date reads as the fixed fallback DateTime built here, so the getter alone
                ' cannot tell that fallback from a missing value; CreatedOnHasValue can.
                Return (If(varCreatedOn Is Nothing, New DateTime(1900, 1, 1), varCreatedOn.Value))
            End Get

            Set(Value As DateTime)
				SetColumnValue(Columns.CreatedOn, Value)
				
			End Set
        End Property
		<XmlIgnore()>
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
			End Get
			Set(Value as Boolean)
				Dim varCreatedOn = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If not Value
				SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf Value and varCreatedOn Is Nothing
				' Uses the same fallback DateTime as the getter, so after True on a null column
				' CreatedOn reads back the same value while CreatedOnHasValue becomes True.
				SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		

		<XmlAttribute("CreatedBy")>
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(Value As String)
				SetColumnValue(Columns.CreatedBy, Value)
				
			End Set
        End Property


		<XmlAttribute("ModifiedOn")>
        Public Property ModifiedOn() As DateTime
            Get
                Dim varModifiedOn = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                ' Same fallback DateTime and HasValue pairing as CreatedOn.
                Return (If(varModifiedOn Is Nothing, New DateTime(1900, 1, 1), varModifiedOn.Value))
            End Get

            Set(Value As DateTime)
				SetColumnValue(Columns.ModifiedOn, Value)
				
			End Set
        End Property
		<XmlIgnore()>
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
			End Get
			Set(Value as Boolean)
				Dim varModifiedOn = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If not Value
				SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf Value and varModifiedOn Is Nothing
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		

		<XmlAttribute("ModifiedBy")>
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(Value As String)
				SetColumnValue(Columns.ModifiedBy, Value)
				
			End Set
        End Property

#End Region

#Region "ForeignKey Properties"


#End Region

#Region "ObjectDataSource support"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(varFk_Escola As Integer, varAnoCivil As Integer, varLimiteInferior As Double, varLimiteSuperior As Double, varDescricao As String, varValor As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            ' The parameterless constructor has already marked this record new, so the Save below
            ' inserts a row and leaves the auto-increment key to the database.
            Dim item As New TabelaBonificacoesDeficiencium()
			
            ' Every nullable column is written as a concrete value here; for example, passing 0
            ' for varFk_Escola stores 0, not null.
            item.Fk_Escola = varFk_Escola
			
            item.AnoCivil = varAnoCivil
			
            item.LimiteInferior = varLimiteInferior
			
            item.LimiteSuperior = varLimiteSuperior
			
            item.Descricao = varDescricao
			
            item.Valor = varValor
			
            item.CreatedOn = varCreatedOn
			
            item.CreatedBy = varCreatedBy
			
            item.ModifiedOn = varModifiedOn
			
            item.ModifiedBy = varModifiedBy
			
        ' The name passed to Save comes from the HTTP request's user when running inside a web
        ' request, and otherwise from the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing    
	        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        
	    Else
	        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
			
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(varPk_TabelaBonificacaoDeficiencia As Integer, varFk_Escola As Integer, varAnoCivil As Integer, varLimiteInferior As Double, varLimiteSuperior As Double, varDescricao As String, varValor As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            ' The existing row is not loaded first, so every column, including CreatedOn and
            ' CreatedBy, is overwritten with exactly what the caller passes.
            Dim item As New TabelaBonificacoesDeficiencium()
			
				 ' The key value passed in identifies the row that the save below targets.
				 item.Pk_TabelaBonificacaoDeficiencia = varPk_TabelaBonificacaoDeficiencia
				
				 item.Fk_Escola = varFk_Escola
				
				 item.AnoCivil = varAnoCivil
				
				 item.LimiteInferior = varLimiteInferior
				
				 item.LimiteSuperior = varLimiteSuperior
				
				 item.Descricao = varDescricao
				
				 item.Valor = varValor
				
				 item.CreatedOn = varCreatedOn
				
				 item.CreatedBy = varCreatedBy
				
				 item.ModifiedOn = varModifiedOn
				
				 item.ModifiedBy = varModifiedBy
				
			' Clearing IsNew turns the Save into an update of the row with the given key instead
			' of an insert.
			item.IsNew = false
        ' Same choice of user name as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing    
	        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        
	    Else
	        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
        End Sub
#End Region
	
		
        Public Shared ReadOnly Property Pk_TabelaBonificacaoDeficienciaColumn() As TableSchema.TableColumn
            Get
                ' Index 0 matches the first Columns.Add in GetTableSchema; each accessor below
                ' depends on that order.
                Return Schema.Columns(0)
            End Get
        End Property

		
        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

		
        Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

		
        Public Shared ReadOnly Property LimiteInferiorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

		
        Public Shared ReadOnly Property LimiteSuperiorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

		
        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

		
        Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

		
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
                ' Index 10 is the last column added, ModifiedBy.
                Return Schema.Columns(10)
            End Get
        End Property

		
        ''' <summary>
        ''' Columns property for working directly with column names.
        ''' </summary>
        Public Structure Columns 
	
            ''' <summary>
            ''' Visual Basic requires a Structure to declare at least one instance member variable,
            ''' which this field satisfies.
            ''' </summary>
            Dim x As Integer
		
		    ''' <summary>
		    ''' These shared fields hold the database column names passed to GetColumnValue and
		    ''' SetColumnValue; they are writable, so assigning a new value to one changes the
		    ''' column that every property using it reads and writes.
		    ''' </summary>
		    Public Shared Pk_TabelaBonificacaoDeficiencia As String = "Pk_TabelaBonificacaoDeficiencia"
		
		    Public Shared Fk_Escola As String = "FK_Escola"
		
		    Public Shared AnoCivil As String = "AnoCivil"
		
		    Public Shared LimiteInferior As String = "LimiteInferior"
		
		    Public Shared LimiteSuperior As String = "LimiteSuperior"
		
		    Public Shared Descricao As String = "Descricao"
		
		    Public Shared Valor As String = "Valor"
		
		    Public Shared CreatedOn As String = "CreatedOn"
		
		    Public Shared CreatedBy As String = "CreatedBy"
		
		    Public Shared ModifiedOn As String = "ModifiedOn"
		
		    Public Shared ModifiedBy As String = "ModifiedBy"
		
        End Structure

    End Class

End Namespace
