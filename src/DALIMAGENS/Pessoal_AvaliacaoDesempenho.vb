' Maps one row of the dbo.Pessoal_AvaliacaoDesempenho table, reached through the
' SubSonicProviderImagens data provider, as a SubSonic active record. The row holds an
' auto-increment key, two nullable integer links, a file name with its binary content, and audit
' dates and user names. Every constructor first makes sure the shared table schema exists, because
' defaults, loading and column access all resolve columns through it. Typed properties read and
' write values by the names in the Columns structure, turning database nulls into 0 or 1900-01-01,
' and paired HasValue flags expose and control the null state. Shared Insert and Update build a
' record from loose arguments and save it under the current user's name. The positional column
' accessors depend on the order in which the schema adds its columns.
Option Explicit On
Option Strict On
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALIMAGENS
    ''' <summary>
    ''' Column storage, loading and saving come from ActiveRecord; the members here describe the
    ''' table and wrap typed access to its columns.
    ''' </summary>
    <Serializable()> _
    Public Class Pessoal_AvaliacaoDesempenho
        Inherits ActiveRecord(Of Pessoal_AvaliacaoDesempenho)
#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates a blank record. The schema is built first so SetDefaults can find the columns,
		''' and MarkNew comes last so a later Save treats the record as new.
		''' </summary>
		Public Sub New()
		  SetSQLProps
		  InitSetDefaults
		  MarkNew
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this one skips SetDefaults. When
		''' useDatabaseDefaults is True it calls ForceDefaults instead; when False no defaults are
		''' applied. In both cases the record is still marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
		  SetSQLProps
          if useDatabaseDefaults Then
            ForceDefaults()
          End If
		  MarkNew()
		End Sub
		''' <summary>
		''' Shared by the parameterless constructor and both loading constructors, so they all apply
		''' the same SetDefaults step after the schema exists.
		''' </summary>
		Private Sub InitSetDefaults()
        SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads the row whose primary key is keyID into a record that has already been prepared
		''' with defaults.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' Loads by any column, for example New Pessoal_AvaliacaoDesempenho(Columns.NomeFicheiro,
		''' "a.pdf"). columnName should be a database column name such as those held in Columns.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared so that the static Schema property can also trigger the build. Repeat calls do
		''' nothing once IsSchemaInitialized is true.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
#End Region

#Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' Builds the schema on first use, so shared callers such as CreateQuery and the *Column
	    ''' accessors work before any instance has been constructed.
	    ''' </summary>
	    Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps
                End If
                Return BaseSchema
            End Get
        End Property
		
		''' <summary>
		''' Builds the column list once; the IsSchemaInitialized check makes every later call return
		''' at once.
		''' </summary>
		Private Shared Sub GetTableSchema()			
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("Pessoal_AvaliacaoDesempenho", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
				schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkPessoalAvalDesempenho As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPkPessoalAvalDesempenho.ColumnName = "PK_Pessoal_AvalDesempenho"
				colvarPkPessoalAvalDesempenho.DataType = DbType.Int32
				colvarPkPessoalAvalDesempenho.MaxLength = 0
				' The database assigns this key on insert, which is why Insert never sets it and
				' Update must pass it explicitly.
				colvarPkPessoalAvalDesempenho.AutoIncrement = True
				colvarPkPessoalAvalDesempenho.IsNullable = False
				colvarPkPessoalAvalDesempenho.IsPrimaryKey = True
				colvarPkPessoalAvalDesempenho.IsForeignKey = False
				colvarPkPessoalAvalDesempenho.IsReadOnly = False
				
				' Columns are added in a fixed order that the positional accessors rely on. This
				' column is index 0, FK_AvaliacaoDesempenho is 1, and so on up to
				' FK_PessoalAvalDesempMobilizaEsc at 10. Inserting or reordering an Add shifts
				' every later accessor.
				schema.Columns.Add(colvarPkPessoalAvalDesempenho)
				
				Dim colvarFkAvaliacaoDesempenho As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkAvaliacaoDesempenho.ColumnName = "FK_AvaliacaoDesempenho"
				colvarFkAvaliacaoDesempenho.DataType = DbType.Int32
				colvarFkAvaliacaoDesempenho.MaxLength = 0
				colvarFkAvaliacaoDesempenho.AutoIncrement = False
				' The column is nullable, but the typed property reads null as 0;
				' Fk_AvaliacaoDesempenhoHasValue reports the real null state.
				colvarFkAvaliacaoDesempenho.IsNullable = True
				colvarFkAvaliacaoDesempenho.IsPrimaryKey = False
				colvarFkAvaliacaoDesempenho.IsForeignKey = False
				colvarFkAvaliacaoDesempenho.IsReadOnly = False
				
				schema.Columns.Add(colvarFkAvaliacaoDesempenho)
				
				Dim colvarNomeFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarNomeFicheiro.ColumnName = "NomeFicheiro"
				colvarNomeFicheiro.DataType = DbType.AnsiString
				' File name stored as an ANSI string of at most 100 characters; the NomeFicheiro
				' property does not check this length.
				colvarNomeFicheiro.MaxLength = 100
				colvarNomeFicheiro.AutoIncrement = False
				colvarNomeFicheiro.IsNullable = True
				colvarNomeFicheiro.IsPrimaryKey = False
				colvarNomeFicheiro.IsForeignKey = False
				colvarNomeFicheiro.IsReadOnly = False
				
				schema.Columns.Add(colvarNomeFicheiro)
				
				Dim colvarFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFicheiro.ColumnName = "Ficheiro"
				' Raw file content, exposed as a Byte() through the Ficheiro property.
				colvarFicheiro.DataType = DbType.Binary
				colvarFicheiro.MaxLength = 2147483647
				colvarFicheiro.AutoIncrement = False
				colvarFicheiro.IsNullable = True
				colvarFicheiro.IsPrimaryKey = False
				colvarFicheiro.IsForeignKey = False
				colvarFicheiro.IsReadOnly = False
				
				schema.Columns.Add(colvarFicheiro)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				' All three audit DateTime columns are nullable; their properties read null as
				' 1900-01-01.
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				
				schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' CreatedBy, ModifiedBy and DeletedBy are all ANSI strings of up to 250
				' characters.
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
				
				Dim colvarFkPessoalAvalDesempMobilizaEsc As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkPessoalAvalDesempMobilizaEsc.ColumnName = "FK_PessoalAvalDesempMobilizaEsc"
				colvarFkPessoalAvalDesempMobilizaEsc.DataType = DbType.Int32
				colvarFkPessoalAvalDesempMobilizaEsc.MaxLength = 0
				colvarFkPessoalAvalDesempMobilizaEsc.AutoIncrement = False
				' Second nullable integer link, handled the same way as FK_AvaliacaoDesempenho,
				' with null read as 0.
				colvarFkPessoalAvalDesempMobilizaEsc.IsNullable = True
				colvarFkPessoalAvalDesempMobilizaEsc.IsPrimaryKey = False
				colvarFkPessoalAvalDesempMobilizaEsc.IsForeignKey = False
				colvarFkPessoalAvalDesempMobilizaEsc.IsReadOnly = False
				
				schema.Columns.Add(colvarFkPessoalAvalDesempMobilizaEsc)
				
				' BaseSchema is assigned before registration, so from here on Schema returns this
				' table without rebuilding it.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderImagens").AddSchema("Pessoal_AvaliacaoDesempenho",schema)
			End If
		End Sub
		
		Public Shared Function CreateQuery() As Query
			' Going through Schema rather than BaseSchema guarantees the schema is built before
			' the query is created.
			Return New Query(Schema)
		End Function
#End Region

#Region "Props"
		  
		''' <summary>
		''' The XML attribute names differ in case from the database column names; XML serialisation
		''' uses these names, while storage uses the strings in Columns.
		''' </summary>
		<XmlAttribute("Pk_Pessoal_AvalDesempenho")>
		Public Property Pk_Pessoal_AvalDesempenho As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_Pessoal_AvalDesempenho)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_Pessoal_AvalDesempenho, value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_AvaliacaoDesempenho")>
		Public Property Fk_AvaliacaoDesempenho As Integer
			Get
				' Null maps to 0, so a reading of 0 cannot tell an empty link from a stored 0;
				' check Fk_AvaliacaoDesempenhoHasValue for that.
				Dim resutValue as Integer? = GetColumnValue(OF Integer?)(Columns.Fk_AvaliacaoDesempenho)
				If Not resutValue.HasValue Then
					Return 0
				Else
					Return resutValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' The value is always stored, including 0, so assigning 0 makes the column
				' non-null.
				SetColumnValue(Columns.Fk_AvaliacaoDesempenho, value)
			End Set
		End Property
		
		<XmlIgnore()> _
	    Public Property Fk_AvaliacaoDesempenhoHasValue() As Boolean
	        Get
				If GetColumnValue(OF Integer?)(Columns.Fk_AvaliacaoDesempenho).HasValue Then
					Return True
				Else
					Return False
				End If
	        End Get
	        Set(ByVal Value As Boolean)
                Dim currentVal As Integer? = GetColumnValue(OF Integer?)(Columns.Fk_AvaliacaoDesempenho)
				' Setting False clears the column to null. Setting True fills only a null column,
				' with 0, and leaves an existing value untouched: a current 7 stays 7, and a
				' current null becomes 0.
				If Not value Then
	                SetColumnValue(Columns.Fk_AvaliacaoDesempenho, nothing)
	            Elseif value And Not currentVal.HasValue Then
		        	SetColumnValue(Columns.Fk_AvaliacaoDesempenho, 0)
		        End If
	        End Set
	    End Property			
		  
		<XmlAttribute("NomeFicheiro")>
		Public Property NomeFicheiro As String
			Get
				Return GetColumnValue(Of String)(Columns.NomeFicheiro)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NomeFicheiro, value)
			End Set
		End Property
		  
		<XmlAttribute("Ficheiro")>
		Public Property Ficheiro As Byte()
			Get
				Return GetColumnValue(Of Byte())(Columns.Ficheiro)
			End Get
			Set(ByVal value As Byte())
				SetColumnValue(Columns.Ficheiro, value)
			End Set
		End Property
		  
		<XmlAttribute("CreatedOn")>
		Public Property CreatedOn As Date
			Get
				Dim resutValue as Date? = GetColumnValue(OF Date?)(Columns.CreatedOn)
				If Not resutValue.HasValue Then
					' Null dates read as 1900-01-01, a value that can also be stored, so use
					' CreatedOnHasValue to tell the two apart.
					Return new DateTime(1900,1,1)
				Else
					Return resutValue.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
	    Public Property CreatedOnHasValue() As Boolean
	        Get
				If GetColumnValue(OF Date?)(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
	        End Get
	        Set(ByVal Value As Boolean)
                Dim currentVal As Date? = GetColumnValue(OF Date?)(Columns.CreatedOn)
	            If Not value Then
                	SetColumnValue(Columns.CreatedOn, nothing)
	            Elseif value And Not currentVal.HasValue Then
		        	' Setting True on a null column stores 1900-01-01. The date then reads the
		        	' same as in the null case, but HasValue now reports True.
		        	SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
		        End If
	        End Set
	    End Property			
		  
		<XmlAttribute("CreatedBy")>
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")>
		Public Property ModifiedOn As Date
			Get
				Dim resutValue as Date? = GetColumnValue(OF Date?)(Columns.ModifiedOn)
				If Not resutValue.HasValue Then
					' Same null-to-1900-01-01 mapping as CreatedOn.
					Return new DateTime(1900,1,1)
				Else
					Return resutValue.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
	    Public Property ModifiedOnHasValue() As Boolean
	        Get
				If GetColumnValue(OF Date?)(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
	        End Get
	        Set(ByVal Value As Boolean)
                Dim currentVal As Date? = GetColumnValue(OF Date?)(Columns.ModifiedOn)
	            ' Same rule as CreatedOnHasValue: False nulls the column, and True fills only a
	            ' null column with 1900-01-01.
	            If Not value Then
                	SetColumnValue(Columns.ModifiedOn, nothing)
	            Elseif value And Not currentVal.HasValue Then
		        	SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
		        End If
	        End Set
	    End Property			
		  
		<XmlAttribute("ModifiedBy")>
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("DeletedOn")>
		Public Property DeletedOn As Date
			Get
				Dim resutValue as Date? = GetColumnValue(OF Date?)(Columns.DeletedOn)
				If Not resutValue.HasValue Then
					' Same null-to-1900-01-01 mapping as the other audit dates.
					Return new DateTime(1900,1,1)
				Else
					Return resutValue.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
	    Public Property DeletedOnHasValue() As Boolean
	        Get
				If GetColumnValue(OF Date?)(Columns.DeletedOn).HasValue Then
					Return True
				Else
					Return False
				End If
	        End Get
	        Set(ByVal Value As Boolean)
                Dim currentVal As Date? = GetColumnValue(OF Date?)(Columns.DeletedOn)
	            ' False nulls DeletedOn; True writes 1900-01-01 only when the column is currently
	            ' null.
	            If Not value Then
                	SetColumnValue(Columns.DeletedOn, nothing)
	            Elseif value And Not currentVal.HasValue Then
		        	SetColumnValue(Columns.DeletedOn, New DateTime(1900,1,1))
		        End If
	        End Set
	    End Property			
		  
		<XmlAttribute("DeletedBy")>
		Public Property DeletedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_PessoalAvalDesempMobilizaEsc")>
		Public Property Fk_PessoalAvalDesempMobilizaEsc As Integer
			Get
				Dim resutValue as Integer? = GetColumnValue(OF Integer?)(Columns.Fk_PessoalAvalDesempMobilizaEsc)
				' Null reads as 0, as with Fk_AvaliacaoDesempenho.
				If Not resutValue.HasValue Then
					Return 0
				Else
					Return resutValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_PessoalAvalDesempMobilizaEsc, value)
			End Set
		End Property
		
		<XmlIgnore()> _
	    Public Property Fk_PessoalAvalDesempMobilizaEscHasValue() As Boolean
	        Get
				If GetColumnValue(OF Integer?)(Columns.Fk_PessoalAvalDesempMobilizaEsc).HasValue Then
					Return True
				Else
					Return False
				End If
	        End Get
	        Set(ByVal Value As Boolean)
                Dim currentVal As Integer? = GetColumnValue(OF Integer?)(Columns.Fk_PessoalAvalDesempMobilizaEsc)
	            ' False stores null; True writes 0 only over a null value, leaving any stored link
	            ' as it is.
	            If Not value Then
                	SetColumnValue(Columns.Fk_PessoalAvalDesempMobilizaEsc, nothing)
	            Elseif value And Not currentVal.HasValue Then
		        	SetColumnValue(Columns.Fk_PessoalAvalDesempMobilizaEsc, 0)
		        End If
	        End Set
	    End Property			
	
#End Region

#Region "Methods"
		
		''' <summary>
		''' Creates and saves a new row from loose values, leaving the key to the database. Every
		''' date parameter is a non-nullable DateTime, so this path always stores the dates it is
		''' given and never leaves them null. An integer link of 0 is stored as 0, not as null.
		''' </summary>
		Public Shared Sub Insert(varFk_AvaliacaoDesempenho As Integer,varNomeFicheiro As String,varFicheiro As Byte(),varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varFk_PessoalAvalDesempMobilizaEsc As Integer)
		    Dim item As New Pessoal_AvaliacaoDesempenho()
			
			item.Fk_AvaliacaoDesempenho = varFk_AvaliacaoDesempenho
			
			item.NomeFicheiro = varNomeFicheiro
			
			item.Ficheiro = varFicheiro
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
			item.Fk_PessoalAvalDesempMobilizaEsc = varFk_PessoalAvalDesempMobilizaEsc
			
			' Under ASP.NET the name of the request's user is passed to Save; otherwise the thread
			' principal's identity name is used, for example in a service or test process.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Overwrites the row identified by varPk_Pessoal_AvalDesempenho without loading it first,
		''' so every column is replaced by the arguments. Callers must pass the current values of
		''' any fields they do not mean to change.
		''' </summary>
		Public Shared Sub Update(varPk_Pessoal_AvalDesempenho As Integer,varFk_AvaliacaoDesempenho As Integer,varNomeFicheiro As String,varFicheiro As Byte(),varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varFk_PessoalAvalDesempMobilizaEsc As Integer)
		    Dim item As New Pessoal_AvaliacaoDesempenho()
			
				item.Pk_Pessoal_AvalDesempenho = varPk_Pessoal_AvalDesempenho
				
				item.Fk_AvaliacaoDesempenho = varFk_AvaliacaoDesempenho
				
				item.NomeFicheiro = varNomeFicheiro
				
				item.Ficheiro = varFicheiro
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.DeletedOn = varDeletedOn
				
				item.DeletedBy = varDeletedBy
				
				item.Fk_PessoalAvalDesempMobilizaEsc = varFk_PessoalAvalDesempMobilizaEsc
				
				' The new object was marked new by its constructor. Clearing IsNew makes Save
				' update the existing row rather than insert another one.
				item.IsNew = false
				If System.Web.HttpContext.Current IsNot Nothing Then
					item.Save(System.Web.HttpContext.Current.User.Identity.Name)
				Else
					item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
				End If
		End Sub
	
#End Region
	
	''' <summary>
	''' Positional lookups: each index must match the Add order in GetTableSchema.
	''' </summary>
	Public Shared ReadOnly Property Pk_Pessoal_AvalDesempenhoColumn() As TableSchema.TableColumn
	   Get
		    Return Schema.Columns(0)
	   End Get
    End Property
	
	Public Shared ReadOnly Property Fk_AvaliacaoDesempenhoColumn() As TableSchema.TableColumn
	   Get
		    Return Schema.Columns(1)
	   End Get
    End Property
	
	Public Shared ReadOnly Property NomeFicheiroColumn() As TableSchema.TableColumn
	   Get
		    Return Schema.Columns(2)
	   End Get
    End Property
	
	Public Shared ReadOnly Property FicheiroColumn() As TableSchema.TableColumn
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
	
	Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
	   Get
		    Return Schema.Columns(8)
	   End Get
    End Property
	
	Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
	   Get
		    Return Schema.Columns(9)
	   End Get
    End Property
	
	Public Shared ReadOnly Property Fk_PessoalAvalDesempMobilizaEscColumn() As TableSchema.TableColumn
	   Get
		    ' Index 10 is the last column added. A new column must be appended after it to keep
		    ' the earlier indices valid.
		    Return Schema.Columns(10)
	   End Get
    End Property
	
	''' <summary>
	''' Column-name strings used by every property getter and setter; each must equal a ColumnName
	''' set in GetTableSchema, such as "PK_Pessoal_AvalDesempenho".
	''' </summary>
	Public Structure Columns
		
		Dim x As Integer
		''' <summary>
		''' These are Public Shared fields rather than constants, so they can be reassigned at run
		''' time, and the properties read them on every call.
		''' </summary>
		Public Shared Pk_Pessoal_AvalDesempenho As String = "PK_Pessoal_AvalDesempenho"
		Public Shared Fk_AvaliacaoDesempenho As String = "FK_AvaliacaoDesempenho"
		Public Shared NomeFicheiro As String = "NomeFicheiro"
		Public Shared Ficheiro As String = "Ficheiro"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
		Public Shared DeletedOn As String = "DeletedOn"
		Public Shared DeletedBy As String = "DeletedBy"
		Public Shared Fk_PessoalAvalDesempMobilizaEsc As String = "FK_PessoalAvalDesempMobilizaEsc"
		
	End Structure
	
End Class
End Namespace
