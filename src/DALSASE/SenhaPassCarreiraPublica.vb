' Maps one row of the T_SenhaPassCarreiraPublica table to a SubSonic ActiveRecord object. Every
' constructor first calls SetSQLProps, which builds the shared table schema once and registers it
' with the SubSonicProviderGallerex provider. The typed properties then read and write column
' values by the names held in the Columns structure, and two foreign-key properties fetch the
' related DetalhesLocalidade and MesOperacional records by the stored keys. Shared Insert and
' Update methods save a row from loose arguments. The typed column accessors return schema columns
' by position, so the order in which GetTableSchema adds columns must stay fixed.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE

    ''' <summary>
    ''' ActiveRecord class which wraps the T_SenhaPassCarreiraPublica table.
    ''' </summary>
	<Serializable()> _
	Public Class SenhaPassCarreiraPublica
        Inherits ActiveRecord(Of SenhaPassCarreiraPublica)
		
#Region " Default Settings "
		''' <summary>
		''' Builds a blank new record; the schema must exist before SetDefaults can fill column
		''' values, and MarkNew makes the next Save an insert rather than an update.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Lets the caller choose database defaults instead of the usual SetDefaults call; with
		''' useDatabaseDefaults False no defaults are applied at all, unlike the parameterless
		''' constructor, and in both cases the record is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				' ForceDefaults applies the DefaultSetting expressions recorded in the schema,
				' such as zero for Fk_Aluno.
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Single place through which the constructors apply the base class defaults.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
#End Region
		
#Region " Options "
		''' <summary>
		''' Loads an existing row by its primary key; defaults are set first and then replaced by
		''' whatever LoadByKey reads, and MarkNew is not called here.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row whose columnName column equals columnValue; columnName is expected to
		''' match a schema column name, such as Columns.Turma.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Called by every constructor and by Schema; it only delegates, and GetTableSchema builds
		''' anything only while IsSchemaInitialized is False.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
#End Region

#Region " Schema and Query Accessor	"
		''' <summary>
		''' Goes through Schema rather than BaseSchema so the table description is built first when
		''' no instance has been created yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		''' <summary>
		''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
		''' typed column accessors work before any instance exists.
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
        ''' Describes the table's twelve columns in code and stores the result in BaseSchema; the
        ''' Add order fixes the indexes 0 to 11 used by the typed column accessors, so inserting or
        ''' reordering a column here shifts every one of them.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' The guard keeps the schema from being rebuilt and registered again on later
            ' constructor calls.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("T_SenhaPassCarreiraPublica", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
                
                Dim colvarPkSenhaPassCarreiraPublica As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkSenhaPassCarreiraPublica.ColumnName = "Pk_SenhaPassCarreiraPublica"
                colvarPkSenhaPassCarreiraPublica.DataType = DbType.Int32
                colvarPkSenhaPassCarreiraPublica.MaxLength = 0
                ' The database assigns this key on insert, which is why Insert never sets
                ' Pk_SenhaPassCarreiraPublica and Update must supply it.
                colvarPkSenhaPassCarreiraPublica.AutoIncrement = True
                colvarPkSenhaPassCarreiraPublica.IsNullable = False
                colvarPkSenhaPassCarreiraPublica.IsPrimaryKey = True
                colvarPkSenhaPassCarreiraPublica.IsForeignKey = False
                colvarPkSenhaPassCarreiraPublica.IsReadOnly = False
                
                schema.Columns.Add(colvarPkSenhaPassCarreiraPublica)
                
                Dim colvarFkAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkAluno.ColumnName = "Fk_Aluno"
                colvarFkAluno.DataType = DbType.Int32
                colvarFkAluno.MaxLength = 0
                colvarFkAluno.AutoIncrement = False
                colvarFkAluno.IsNullable = False
                colvarFkAluno.IsPrimaryKey = False
                ' Fk_Aluno is not flagged as a foreign key and has no ForeignKeyTableName, so this
                ' class offers no related-record property for it.
                colvarFkAluno.IsForeignKey = False
                colvarFkAluno.IsReadOnly = False
                ' DefaultSetting records the column's database default expression, here the
                ' constant zero.
                colvarFkAluno.DefaultSetting = "((0))"
                
                schema.Columns.Add(colvarFkAluno)
                
                Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoLectivo.ColumnName = "AnoLectivo"
                colvarAnoLectivo.DataType = DbType.Int32
                colvarAnoLectivo.MaxLength = 0
                colvarAnoLectivo.AutoIncrement = False
                colvarAnoLectivo.IsNullable = False
                colvarAnoLectivo.IsPrimaryKey = False
                colvarAnoLectivo.IsForeignKey = False
                colvarAnoLectivo.IsReadOnly = False
                colvarAnoLectivo.DefaultSetting = "((0))"
                
                schema.Columns.Add(colvarAnoLectivo)
                
                Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAno.ColumnName = "Ano"
                ' Ano is a non-Unicode string of at most 50 characters with no DefaultSetting,
                ' although the column is not nullable, so a new record needs a value here before
                ' it is saved.
                colvarAno.DataType = DbType.AnsiString
                colvarAno.MaxLength = 50
                colvarAno.AutoIncrement = False
                colvarAno.IsNullable = False
                colvarAno.IsPrimaryKey = False
                colvarAno.IsForeignKey = False
                colvarAno.IsReadOnly = False
                
                schema.Columns.Add(colvarAno)
                
                Dim colvarTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTurma.ColumnName = "Turma"
                colvarTurma.DataType = DbType.AnsiString
                ' Turma follows the same pattern as Ano but allows up to 200 characters.
                colvarTurma.MaxLength = 200
                colvarTurma.AutoIncrement = False
                colvarTurma.IsNullable = False
                colvarTurma.IsPrimaryKey = False
                colvarTurma.IsForeignKey = False
                colvarTurma.IsReadOnly = False
                
                schema.Columns.Add(colvarTurma)
                
                Dim colvarValorPagoPeloAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorPagoPeloAluno.ColumnName = "ValorPagoPeloAluno"
                ' The paid amount is stored as a Double, matching the Double type of the
                ' ValorPagoPeloAluno property.
                colvarValorPagoPeloAluno.DataType = DbType.Double
                colvarValorPagoPeloAluno.MaxLength = 0
                colvarValorPagoPeloAluno.AutoIncrement = False
                colvarValorPagoPeloAluno.IsNullable = False
                colvarValorPagoPeloAluno.IsPrimaryKey = False
                colvarValorPagoPeloAluno.IsForeignKey = False
                colvarValorPagoPeloAluno.IsReadOnly = False
                colvarValorPagoPeloAluno.DefaultSetting = "((0))"
                
                schema.Columns.Add(colvarValorPagoPeloAluno)
                
                Dim colvarFkDetalhesLocalidade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkDetalhesLocalidade.ColumnName = "Fk_DetalhesLocalidade"
                colvarFkDetalhesLocalidade.DataType = DbType.Int32
                colvarFkDetalhesLocalidade.MaxLength = 0
                colvarFkDetalhesLocalidade.AutoIncrement = False
                colvarFkDetalhesLocalidade.IsNullable = False
                colvarFkDetalhesLocalidade.IsPrimaryKey = False
                ' Flagged as a foreign key to T_DetalhesLocalidade; the DetalhesLocalidade
                ' property uses this column to fetch the related row.
                colvarFkDetalhesLocalidade.IsForeignKey = True
                colvarFkDetalhesLocalidade.IsReadOnly = False
                colvarFkDetalhesLocalidade.DefaultSetting = "((0))"
                
                    colvarFkDetalhesLocalidade.ForeignKeyTableName = "T_DetalhesLocalidade"
                schema.Columns.Add(colvarFkDetalhesLocalidade)
                
                Dim colvarFkMesOperacional As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkMesOperacional.ColumnName = "Fk_MesOperacional"
                colvarFkMesOperacional.DataType = DbType.Int32
                colvarFkMesOperacional.MaxLength = 0
                colvarFkMesOperacional.AutoIncrement = False
                colvarFkMesOperacional.IsNullable = False
                colvarFkMesOperacional.IsPrimaryKey = False
                ' Flagged as a foreign key to T_MesOperacional; the MesOperacional property uses
                ' this column to fetch the related row.
                colvarFkMesOperacional.IsForeignKey = True
                colvarFkMesOperacional.IsReadOnly = False
                colvarFkMesOperacional.DefaultSetting = "((0))"
                
                    colvarFkMesOperacional.ForeignKeyTableName = "T_MesOperacional"
                schema.Columns.Add(colvarFkMesOperacional)
                
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = False
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                ' The database default getdate() stamps the server's current time when no value is
                ' supplied for CreatedOn.
                colvarCreatedOn.DefaultSetting = "(getdate())"
                
                schema.Columns.Add(colvarCreatedOn)
                
                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = False
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                ' ModifiedOn uses the same getdate() default as CreatedOn.
                colvarModifiedOn.DefaultSetting = "(getdate())"
                
                schema.Columns.Add(colvarModifiedOn)
                
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                ' CreatedBy and ModifiedBy are the only nullable columns in this table, each up to
                ' 255 non-Unicode characters.
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                
                schema.Columns.Add(colvarCreatedBy)
                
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
                
                ' After this assignment Schema returns this object directly; the schema is then
                ' added to the provider under the table name so queries built through that
                ' provider can find it.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("T_SenhaPassCarreiraPublica",schema)
            End If
        End Sub

#End Region
		
#Region " Props "
		  
		''' <summary>
		''' Each property reads and writes through the base record by the column name in Columns,
		''' and XmlAttribute serializes it as an attribute with that name, so renaming a column
		''' means changing the schema, the Columns string and this attribute together.
		''' </summary>
		<XmlAttribute("Pk_SenhaPassCarreiraPublica")> _
		Public Property Pk_SenhaPassCarreiraPublica As Integer
		    Get
		        ' The generic argument must match the DbType declared in the schema, Int32 here.
		        Return GetColumnValue(Of Integer)(Columns.Pk_SenhaPassCarreiraPublica)
		    End Get
		    Set
		        SetColumnValue(Columns.Pk_SenhaPassCarreiraPublica, value)
		    End Set
		End Property

		  
		<XmlAttribute("Fk_Aluno")> _
		Public Property Fk_Aluno As Integer
		    Get
		        Return GetColumnValue(Of Integer)(Columns.Fk_Aluno)
		    End Get
		    Set
		        SetColumnValue(Columns.Fk_Aluno, value)
		    End Set
		End Property

		  
		<XmlAttribute("AnoLectivo")> _
		Public Property AnoLectivo As Integer
		    Get
		        Return GetColumnValue(Of Integer)(Columns.AnoLectivo)
		    End Get
		    Set
		        SetColumnValue(Columns.AnoLectivo, value)
		    End Set
		End Property

		  
		<XmlAttribute("Ano")> _
		Public Property Ano As String
		    Get
		        Return GetColumnValue(Of String)(Columns.Ano)
		    End Get
		    Set
		        SetColumnValue(Columns.Ano, value)
		    End Set
		End Property

		  
		<XmlAttribute("Turma")> _
		Public Property Turma As String
		    Get
		        Return GetColumnValue(Of String)(Columns.Turma)
		    End Get
		    Set
		        SetColumnValue(Columns.Turma, value)
		    End Set
		End Property

		  
		''' <summary>
		''' Typed as Double to match the DbType.Double column declared in GetTableSchema.
		''' </summary>
		<XmlAttribute("ValorPagoPeloAluno")> _
		Public Property ValorPagoPeloAluno As Double
		    Get
		        Return GetColumnValue(Of Double)(Columns.ValorPagoPeloAluno)
		    End Get
		    Set
		        SetColumnValue(Columns.ValorPagoPeloAluno, value)
		    End Set
		End Property

		  
		<XmlAttribute("Fk_DetalhesLocalidade")> _
		Public Property Fk_DetalhesLocalidade As Integer
		    Get
		        Return GetColumnValue(Of Integer)(Columns.Fk_DetalhesLocalidade)
		    End Get
		    Set
		        SetColumnValue(Columns.Fk_DetalhesLocalidade, value)
		    End Set
		End Property

		  
		<XmlAttribute("Fk_MesOperacional")> _
		Public Property Fk_MesOperacional As Integer
		    Get
		        Return GetColumnValue(Of Integer)(Columns.Fk_MesOperacional)
		    End Get
		    Set
		        SetColumnValue(Columns.Fk_MesOperacional, value)
		    End Set
		End Property

		  
		''' <summary>
		''' CreatedOn and ModifiedOn are DateTime values matching their DbType.DateTime columns.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
		    Get
		        Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
		    End Get
		    Set
		        SetColumnValue(Columns.CreatedOn, value)
		    End Set
		End Property

		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
		    Get
		        Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
		    End Get
		    Set
		        SetColumnValue(Columns.ModifiedOn, value)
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
    
#Region " ForeignKey Properties "

		''' <summary>
		''' Returns a DetalhesLocalidade ActiveRecord object related to this SenhaPassCarreiraPublica
		''' 
		''' </summary>
		Public Property DetalhesLocalidade As DetalhesLocalidade
		    Get
		        ' The getter keeps no cached copy; each read calls FetchByID with the current
		        ' Fk_DetalhesLocalidade, so changing the key changes the record returned.
		        Return ReadOnlyRecord(Of DetalhesLocalidade).FetchByID(Me.Fk_DetalhesLocalidade)
		    End Get
		    Set
                ' Only the key of the given record is copied into Fk_DetalhesLocalidade; the
                ' setter reads value.Pk_DetalhesLocalidade, so value must not be Nothing.
                SetColumnValue("Fk_DetalhesLocalidade", value.Pk_DetalhesLocalidade )
		    End Set
		End Property

	
		''' <summary>
		''' Returns a MesOperacional ActiveRecord object related to this SenhaPassCarreiraPublica
		''' 
		''' </summary>
		Public Property MesOperacional As MesOperacional
		    Get
		        ' Fetches the related MesOperacional row by Fk_MesOperacional on each read, with
		        ' no cached copy.
		        Return ReadOnlyRecord(Of MesOperacional).FetchByID(Me.Fk_MesOperacional)
		    End Get
		    Set
                ' Stores only the key of the given record, which must not be Nothing because its
                ' Pk_MesOperacional is read.
                SetColumnValue("Fk_MesOperacional", value.Pk_MesOperacional )
		    End Set
		End Property


#End Region

#Region "ObjectDataSource support"

	''' <summary>
	''' Inserts a record, can be used with the Object Data Source
	''' </summary>
    Public Shared Sub Insert(ByVal varFk_Aluno As Integer,ByVal varAnoLectivo As Integer,ByVal varAno As String,ByVal varTurma As String,ByVal varValorPagoPeloAluno As Double,ByVal varFk_DetalhesLocalidade As Integer,ByVal varFk_MesOperacional As Integer,ByVal varCreatedOn As DateTime,ByVal varModifiedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedBy As String)
		' The parameterless constructor marks the object new, so Save performs an insert; the
		' primary key is left unset because the database generates it.
		Dim item As SenhaPassCarreiraPublica = New SenhaPassCarreiraPublica()
		
		item.Fk_Aluno = varFk_Aluno
		
		item.AnoLectivo = varAnoLectivo
		
		item.Ano = varAno
		
		item.Turma = varTurma
		
		item.ValorPagoPeloAluno = varValorPagoPeloAluno
		
		item.Fk_DetalhesLocalidade = varFk_DetalhesLocalidade
		
		item.Fk_MesOperacional = varFk_MesOperacional
		
		item.CreatedOn = varCreatedOn
		
		item.ModifiedOn = varModifiedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedBy = varModifiedBy
		
	
		' Save receives the acting user's name: the web request's user under ASP.NET, otherwise
		' the thread's principal, so the method also works outside a web request.
		If HttpContext.Current IsNot Nothing Then
			item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	''' <summary>
	''' Updates a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Update(ByVal varPk_SenhaPassCarreiraPublica As Integer,ByVal varFk_Aluno As Integer,ByVal varAnoLectivo As Integer,ByVal varAno As String,ByVal varTurma As String,ByVal varValorPagoPeloAluno As Double,ByVal varFk_DetalhesLocalidade As Integer,ByVal varFk_MesOperacional As Integer,ByVal varCreatedOn As DateTime,ByVal varModifiedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedBy As String)
		' Builds a fresh object instead of loading the row, and every column, including CreatedOn
		' and CreatedBy, is set from the arguments.
		Dim item As SenhaPassCarreiraPublica = New SenhaPassCarreiraPublica()
		
		' This key selects which existing row Save will update.
		item.Pk_SenhaPassCarreiraPublica = varPk_SenhaPassCarreiraPublica
		
		item.Fk_Aluno = varFk_Aluno
		
		item.AnoLectivo = varAnoLectivo
		
		item.Ano = varAno
		
		item.Turma = varTurma
		
		item.ValorPagoPeloAluno = varValorPagoPeloAluno
		
		item.Fk_DetalhesLocalidade = varFk_DetalhesLocalidade
		
		item.Fk_MesOperacional = varFk_MesOperacional
		
		item.CreatedOn = varCreatedOn
		
		item.ModifiedOn = varModifiedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedBy = varModifiedBy
		
	' The constructor marked the object new; clearing IsNew makes Save issue an update keyed on
	' Pk_SenhaPassCarreiraPublica instead of an insert.
	item.IsNew = False
		' The acting user name is chosen the same way as in Insert.
		If HttpContext.Current IsNot Nothing Then
			item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
#End Region
	
#Region " Typed Columns "

		
        ''' <summary>
        ''' Returns the column at position 0; every accessor below depends on the Add order in
        ''' GetTableSchema, for example index 5 is ValorPagoPeloAluno because it is the sixth column
        ''' added.
        ''' </summary>
        Public Shared ReadOnly Property Pk_SenhaPassCarreiraPublicaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
		
		
        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
		
		
        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
		
		
        Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
		
		
        Public Shared ReadOnly Property TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
		
		
        Public Shared ReadOnly Property ValorPagoPeloAlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
		
		
        Public Shared ReadOnly Property Fk_DetalhesLocalidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
		
		
        Public Shared ReadOnly Property Fk_MesOperacionalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
		
		
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
		
		
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
		
		
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
		
		
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
		
		
#End Region

#Region "Columns Struct"
	''' <summary>
	''' Keeps every column name in one place as shared strings, used by the properties and available
	''' to callers building queries or calling the column-value constructor.
	''' </summary>
	Public Structure Columns
		
		 ''' <summary>
		 ''' A Visual Basic structure must declare at least one instance member, which this field
		 ''' provides, since every name below is Shared.
		 ''' </summary>
		 Dim x As Integer
		 Shared Pk_SenhaPassCarreiraPublica As String = "Pk_SenhaPassCarreiraPublica"
		 Shared Fk_Aluno As String = "Fk_Aluno"
		 Shared AnoLectivo As String = "AnoLectivo"
		 Shared Ano As String = "Ano"
		 Shared Turma As String = "Turma"
		 Shared ValorPagoPeloAluno As String = "ValorPagoPeloAluno"
		 Shared Fk_DetalhesLocalidade As String = "Fk_DetalhesLocalidade"
		 Shared Fk_MesOperacional As String = "Fk_MesOperacional"
		 Shared CreatedOn As String = "CreatedOn"
		 Shared ModifiedOn As String = "ModifiedOn"
		 Shared CreatedBy As String = "CreatedBy"
		 Shared ModifiedBy As String = "ModifiedBy"
	End Structure
	
#End Region	
End Class
End Namespace
