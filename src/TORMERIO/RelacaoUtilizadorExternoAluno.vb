Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

' ReSharper disable CheckNamespace
Namespace LorroTix.TORMERIO
' ReSharper restore CheckNamespace
	''' <summary>
	''' ActiveRecord class which wraps the U_RelacaoUtilizadorExternoAluno table.
	''' </summary>
	<Serializable()> _
	Public Class RelacaoUtilizadorExternoAluno
    	Inherits ActiveRecord(of RelacaoUtilizadorExternoAluno)
		
		''' <summary>
		''' For a new record, the schema is set up first, then SetDefaults runs, then MarkNew makes
		''' the next Save insert.
		''' </summary>
		Public Sub New()
			' SetSQLProps runs before anything else here, so the column definitions exist before
			' SetDefaults or any property touches the record.
			SetSQLProps()
			' InitSetDefaults wraps the base SetDefaults. This constructor shares it with the key
			' and column constructors, so all three start from the same defaults. Only
			' New(Boolean) bypasses it.
			InitSetDefaults()
			' MarkNew is the last step, so the object leaves the constructor flagged as new.
			' Update creates its object through this constructor and then sets IsNew to false,
			' which turns its Save into an UPDATE.
			MarkNew
		End Sub
		
		''' <summary>
		''' With True, the database defaults are applied through ForceDefaults. With False, no
		''' defaults are applied at all, unlike the parameterless constructor.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			' Both branches end here, so an object from this constructor is always new, whatever
			' the flag. Its first Save therefore inserts a row.
			MarkNew()
		End Sub
		
		''' <summary>
		''' This helper is private and is called by three constructors: the parameterless one, the
		''' key one and the column one. New(Boolean) never calls it, so passing False there leaves
		''' every column without any default.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads the row whose primary key equals keyID.
		''' </summary>
		Public Sub New(keyID As Object)
			' The schema and the defaults both come before the load, so LoadByKey works against
			' the registered table description and the default values are already in place.
			SetSQLProps()
			InitSetDefaults()
			' keyID is matched against PK_RelacaoUtilizadorExternoAluno, the single column that
			' GetTableSchema flags as IsPrimaryKey. The parameter is typed Object, but that column
			' is declared as Int32.
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by comparing columnName with columnValue, so use one of the names in Columns.
		''' </summary>
		Public Sub New(columnName as String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
    		' columnName is a database column name and columnValue is the value to compare it
    		' with. For example, Columns.Fk_UtilizadorExterno with 42 compares
    		' FK_UtilizadorExterno against 42.
    		LoadByParam(columnName,columnValue)
		End Sub
		
		
		''' <summary>
		''' Every constructor calls this first, so the shared schema exists before any column is
		''' read or set.
		''' </summary>
		Protected Shared Sub SetSQLProps()
		    ' All the work is done in GetTableSchema. This Protected wrapper gives the
		    ' constructors and the Schema property one shared entry point, and after the first
		    ' build a call costs only the IsSchemaInitialized check.
		    GetTableSchema()
		End Sub
		
		''' <summary>
		''' The schema is built on first access when no instance has been created yet.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
		Get
		    ' BaseSchema is shared state that GetTableSchema fills at its end. Nothing here means
		    ' the schema has not been built yet, for example when a Column property or CreateQuery
		    ' is the first use of the class.
		    if BaseSchema Is Nothing Then
		          SetSQLProps()
            end if
            ' After the build, every caller receives the same shared table object. The Column
            ' properties therefore return the very column instances that GetTableSchema added.
            Return BaseSchema
		End Get
		End Property
		
		''' <summary>
		''' Builds one table description of 22 columns, indexed 0 to 21 in the order they are added.
		''' It belongs to the provider named SubSonicProviderIdentificacao and is stored both in
		''' BaseSchema and with that provider.
		''' </summary>
		Private Shared Sub GetTableSchema()
            ' The guard means the schema is built and registered once. That is why every
            ' constructor can call SetSQLProps without rebuilding it.
            if IsSchemaInitialized = false
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("U_RelacaoUtilizadorExternoAluno", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                ' The collection starts empty and each Add below appends to it. The order of the
                ' Add calls therefore fixes the index that each Column property reads.
                schema.Columns = new TableSchema.TableColumnCollection()
                ' dbo is the schema name kept with the table name U_RelacaoUtilizadorExternoAluno,
                ' and it must match the schema that owns the table in the database.
                schema.SchemaName = "dbo"
                'Columns
                
                Dim colvarPkRelacaoUtilizadorExternoAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Column names here go into generated SQL and must match both the table and the
                ' strings in the Columns structure.
                colvarPkRelacaoUtilizadorExternoAluno.ColumnName = "PK_RelacaoUtilizadorExternoAluno"
                ' Int32 matches the Integer property type. MaxLength is 0 for every column in this
                ' schema except the three user-name text columns, which carry a length of 250.
                colvarPkRelacaoUtilizadorExternoAluno.DataType = DbType.Int32
                colvarPkRelacaoUtilizadorExternoAluno.MaxLength = 0
                ' This is an identity column, so the database assigns the key. Insert never sets
                ' it.
                colvarPkRelacaoUtilizadorExternoAluno.AutoIncrement = true
                ' The key is the only column declared not nullable. The other 21 accept NULL, and
                ' each of the 18 that are neither the key nor text has a HasValue companion
                ' property to expose that NULL.
                colvarPkRelacaoUtilizadorExternoAluno.IsNullable = false
                ' This is the only column with IsPrimaryKey set. It identifies the row for
                ' LoadByKey and for the UPDATE that Save issues once Update has cleared IsNew.
                colvarPkRelacaoUtilizadorExternoAluno.IsPrimaryKey = true
                ' No column in this schema sets IsForeignKey, FK_Parentesco and
                ' FK_UtilizadorExterno included, and the ForeignKey Properties region has no
                ' members.
                colvarPkRelacaoUtilizadorExternoAluno.IsForeignKey = false
                colvarPkRelacaoUtilizadorExternoAluno.IsReadOnly = false
                ' Added first, so this column sits at index 0, which
                ' Pk_RelacaoUtilizadorExternoAlunoColumn returns.
                schema.Columns.Add(colvarPkRelacaoUtilizadorExternoAluno)
                
                ' FK_Parentesco is index 1. Despite its prefix it is declared as a plain nullable
                ' Int32 with no key flag.
                Dim colvarFkParentesco As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkParentesco.ColumnName = "FK_Parentesco"
                colvarFkParentesco.DataType = DbType.Int32
                colvarFkParentesco.MaxLength = 0
                colvarFkParentesco.AutoIncrement = false
                ' Because this column is nullable, the Fk_Parentesco getter first reads it as
                ' Integer? before it falls back to 0.
                colvarFkParentesco.IsNullable = true
                colvarFkParentesco.IsPrimaryKey = false
                colvarFkParentesco.IsForeignKey = false
                colvarFkParentesco.IsReadOnly = false
                schema.Columns.Add(colvarFkParentesco)
                
                ' FK_UtilizadorExterno is index 2, and it is read and written by
                ' Fk_UtilizadorExterno and its HasValue pair.
                Dim colvarFkUtilizadorExterno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkUtilizadorExterno.ColumnName = "FK_UtilizadorExterno"
                colvarFkUtilizadorExterno.DataType = DbType.Int32
                colvarFkUtilizadorExterno.MaxLength = 0
                colvarFkUtilizadorExterno.AutoIncrement = false
                colvarFkUtilizadorExterno.IsNullable = true
                colvarFkUtilizadorExterno.IsPrimaryKey = false
                colvarFkUtilizadorExterno.IsForeignKey = false
                colvarFkUtilizadorExterno.IsReadOnly = false
                schema.Columns.Add(colvarFkUtilizadorExterno)
                
                ' Processo is index 3, an ordinary nullable integer with no key flag.
                Dim colvarProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarProcesso.ColumnName = "Processo"
                colvarProcesso.DataType = DbType.Int32
                colvarProcesso.MaxLength = 0
                colvarProcesso.AutoIncrement = false
                colvarProcesso.IsNullable = true
                colvarProcesso.IsPrimaryKey = false
                colvarProcesso.IsForeignKey = false
                colvarProcesso.IsReadOnly = false
                schema.Columns.Add(colvarProcesso)
                
                ' PodeConsultar is index 4 and the first nullable Boolean column. Each such column
                ' has three states in the row, NULL, False and True, while its Boolean property
                ' shows only two of them.
                Dim colvarPodeConsultar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPodeConsultar.ColumnName = "PodeConsultar"
                colvarPodeConsultar.DataType = DbType.Boolean
                colvarPodeConsultar.MaxLength = 0
                colvarPodeConsultar.AutoIncrement = false
                colvarPodeConsultar.IsNullable = true
                colvarPodeConsultar.IsPrimaryKey = false
                colvarPodeConsultar.IsForeignKey = false
                colvarPodeConsultar.IsReadOnly = false
                schema.Columns.Add(colvarPodeConsultar)
                
                ' PodeJustificarFaltas is index 5. It is a nullable Boolean like PodeConsultar, so
                ' the same reading of NULL as False applies.
                Dim colvarPodeJustificarFaltas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPodeJustificarFaltas.ColumnName = "PodeJustificarFaltas"
                colvarPodeJustificarFaltas.DataType = DbType.Boolean
                colvarPodeJustificarFaltas.MaxLength = 0
                colvarPodeJustificarFaltas.AutoIncrement = false
                colvarPodeJustificarFaltas.IsNullable = true
                colvarPodeJustificarFaltas.IsPrimaryKey = false
                colvarPodeJustificarFaltas.IsForeignKey = false
                colvarPodeJustificarFaltas.IsReadOnly = false
                schema.Columns.Add(colvarPodeJustificarFaltas)
                
                ' RecebeMenssagens is index 6. RecebeMensagensConsulta, added later at index 15,
                ' is a separate column with a different spelling.
                Dim colvarRecebeMenssagens As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' This spelling is the database column name, and the property and the Columns
                ' structure use it too. Changing it in one place alone breaks the mapping.
                colvarRecebeMenssagens.ColumnName = "RecebeMenssagens"
                colvarRecebeMenssagens.DataType = DbType.Boolean
                colvarRecebeMenssagens.MaxLength = 0
                colvarRecebeMenssagens.AutoIncrement = false
                colvarRecebeMenssagens.IsNullable = true
                colvarRecebeMenssagens.IsPrimaryKey = false
                colvarRecebeMenssagens.IsForeignKey = false
                colvarRecebeMenssagens.IsReadOnly = false
                schema.Columns.Add(colvarRecebeMenssagens)
                
                ' RecebeInfoEE is index 7, the last Boolean column before the audit columns at
                ' indexes 8 to 13.
                Dim colvarRecebeInfoEE As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarRecebeInfoEE.ColumnName = "RecebeInfoEE"
                colvarRecebeInfoEE.DataType = DbType.Boolean
                colvarRecebeInfoEE.MaxLength = 0
                colvarRecebeInfoEE.AutoIncrement = false
                colvarRecebeInfoEE.IsNullable = true
                colvarRecebeInfoEE.IsPrimaryKey = false
                colvarRecebeInfoEE.IsForeignKey = false
                colvarRecebeInfoEE.IsReadOnly = false
                schema.Columns.Add(colvarRecebeInfoEE)
                
                ' CreatedOn opens the audit group at index 8. Three DateTime columns follow in
                ' turn, each one followed by its AnsiString user column.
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
                ' The value is non-Unicode text of at most 250 characters, so the user names
                ' written here must fit in that length.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = false
                colvarCreatedBy.IsNullable = true
                colvarCreatedBy.IsPrimaryKey = false
                colvarCreatedBy.IsForeignKey = false
                colvarCreatedBy.IsReadOnly = false
                schema.Columns.Add(colvarCreatedBy)
                
                ' ModifiedOn is index 10 and is nullable like CreatedOn. Nothing in this class
                ' sets it to the current time; it holds whatever a caller assigns or passes to
                ' Update.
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
                ' ModifiedBy has the same 250-character AnsiString limit as CreatedBy.
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = false
                colvarModifiedBy.IsNullable = true
                colvarModifiedBy.IsPrimaryKey = false
                colvarModifiedBy.IsForeignKey = false
                colvarModifiedBy.IsReadOnly = false
                schema.Columns.Add(colvarModifiedBy)
                
                ' DeletedOn is index 12. No code in this class reads it to exclude or skip rows.
                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = false
                colvarDeletedOn.IsNullable = true
                colvarDeletedOn.IsPrimaryKey = false
                colvarDeletedOn.IsForeignKey = false
                colvarDeletedOn.IsReadOnly = false
                schema.Columns.Add(colvarDeletedOn)
                
                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                ' DeletedBy shares the AnsiString type and the 250-character length of the other
                ' two user columns.
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = false
                colvarDeletedBy.IsNullable = true
                colvarDeletedBy.IsPrimaryKey = false
                colvarDeletedBy.IsForeignKey = false
                colvarDeletedBy.IsReadOnly = false
                schema.Columns.Add(colvarDeletedBy)
                
                ' PodeConsultarConsulta is index 14. It starts the second Boolean group, which
                ' runs up to InovarSigeDisponivelApp at index 21.
                Dim colvarPodeConsultarConsulta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPodeConsultarConsulta.ColumnName = "PodeConsultarConsulta"
                colvarPodeConsultarConsulta.DataType = DbType.Boolean
                colvarPodeConsultarConsulta.MaxLength = 0
                colvarPodeConsultarConsulta.AutoIncrement = false
                colvarPodeConsultarConsulta.IsNullable = true
                colvarPodeConsultarConsulta.IsPrimaryKey = false
                colvarPodeConsultarConsulta.IsForeignKey = false
                colvarPodeConsultarConsulta.IsReadOnly = false
                schema.Columns.Add(colvarPodeConsultarConsulta)
                
                Dim colvarRecebeMensagensConsulta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarRecebeMensagensConsulta.ColumnName = "RecebeMensagensConsulta"
                colvarRecebeMensagensConsulta.DataType = DbType.Boolean
                colvarRecebeMensagensConsulta.MaxLength = 0
                colvarRecebeMensagensConsulta.AutoIncrement = false
                colvarRecebeMensagensConsulta.IsNullable = true
                colvarRecebeMensagensConsulta.IsPrimaryKey = false
                colvarRecebeMensagensConsulta.IsForeignKey = false
                colvarRecebeMensagensConsulta.IsReadOnly = false
                schema.Columns.Add(colvarRecebeMensagensConsulta)
                
                Dim colvarJustificaFaltasConsulta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarJustificaFaltasConsulta.ColumnName = "JustificaFaltasConsulta"
                colvarJustificaFaltasConsulta.DataType = DbType.Boolean
                colvarJustificaFaltasConsulta.MaxLength = 0
                colvarJustificaFaltasConsulta.AutoIncrement = false
                colvarJustificaFaltasConsulta.IsNullable = true
                colvarJustificaFaltasConsulta.IsPrimaryKey = false
                colvarJustificaFaltasConsulta.IsForeignKey = false
                colvarJustificaFaltasConsulta.IsReadOnly = false
                schema.Columns.Add(colvarJustificaFaltasConsulta)
                
                Dim colvarMesmaInfoEEConsulta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarMesmaInfoEEConsulta.ColumnName = "MesmaInfoEEConsulta"
                colvarMesmaInfoEEConsulta.DataType = DbType.Boolean
                colvarMesmaInfoEEConsulta.MaxLength = 0
                colvarMesmaInfoEEConsulta.AutoIncrement = false
                colvarMesmaInfoEEConsulta.IsNullable = true
                colvarMesmaInfoEEConsulta.IsPrimaryKey = false
                colvarMesmaInfoEEConsulta.IsForeignKey = false
                colvarMesmaInfoEEConsulta.IsReadOnly = false
                schema.Columns.Add(colvarMesmaInfoEEConsulta)
                
                ' The Consulta and App columns come in pairs: MesmaInfoEE at 17 and 18, and
                ' FaturacaoDisponivel at 19 and 20. Each column of a pair is stored independently.
                Dim colvarMesmaInfoEEApp As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarMesmaInfoEEApp.ColumnName = "MesmaInfoEEApp"
                colvarMesmaInfoEEApp.DataType = DbType.Boolean
                colvarMesmaInfoEEApp.MaxLength = 0
                colvarMesmaInfoEEApp.AutoIncrement = false
                colvarMesmaInfoEEApp.IsNullable = true
                colvarMesmaInfoEEApp.IsPrimaryKey = false
                colvarMesmaInfoEEApp.IsForeignKey = false
                colvarMesmaInfoEEApp.IsReadOnly = false
                schema.Columns.Add(colvarMesmaInfoEEApp)
                
                Dim colvarFaturacaoDisponivelConsulta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFaturacaoDisponivelConsulta.ColumnName = "FaturacaoDisponivelConsulta"
                colvarFaturacaoDisponivelConsulta.DataType = DbType.Boolean
                colvarFaturacaoDisponivelConsulta.MaxLength = 0
                colvarFaturacaoDisponivelConsulta.AutoIncrement = false
                colvarFaturacaoDisponivelConsulta.IsNullable = true
                colvarFaturacaoDisponivelConsulta.IsPrimaryKey = false
                colvarFaturacaoDisponivelConsulta.IsForeignKey = false
                colvarFaturacaoDisponivelConsulta.IsReadOnly = false
                schema.Columns.Add(colvarFaturacaoDisponivelConsulta)
                
                Dim colvarFaturacaoDisponivelApp As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFaturacaoDisponivelApp.ColumnName = "FaturacaoDisponivelApp"
                colvarFaturacaoDisponivelApp.DataType = DbType.Boolean
                colvarFaturacaoDisponivelApp.MaxLength = 0
                colvarFaturacaoDisponivelApp.AutoIncrement = false
                colvarFaturacaoDisponivelApp.IsNullable = true
                colvarFaturacaoDisponivelApp.IsPrimaryKey = false
                colvarFaturacaoDisponivelApp.IsForeignKey = false
                colvarFaturacaoDisponivelApp.IsReadOnly = false
                schema.Columns.Add(colvarFaturacaoDisponivelApp)
                
                ' InovarSigeDisponivelApp is added last, at index 21. A column added after it
                ' would take index 22 and would need its own Column property and Columns field.
                Dim colvarInovarSigeDisponivelApp As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarInovarSigeDisponivelApp.ColumnName = "InovarSigeDisponivelApp"
                colvarInovarSigeDisponivelApp.DataType = DbType.Boolean
                colvarInovarSigeDisponivelApp.MaxLength = 0
                colvarInovarSigeDisponivelApp.AutoIncrement = false
                colvarInovarSigeDisponivelApp.IsNullable = true
                colvarInovarSigeDisponivelApp.IsPrimaryKey = false
                colvarInovarSigeDisponivelApp.IsForeignKey = false
                colvarInovarSigeDisponivelApp.IsReadOnly = false
                schema.Columns.Add(colvarInovarSigeDisponivelApp)
                
                ' Schema checks BaseSchema to decide whether to build, so it is assigned before
                ' registration. Registering under the table name lets provider-level queries that
                ' name this table find these column definitions.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("U_RelacaoUtilizadorExternoAluno",schema)
            End If
        End Sub
		
		''' <summary>
		''' The query goes through Schema, so it can be built before any instance exists.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			' Each call returns a new Query built on the shared schema, so conditions added to one
			' query remain in that query alone.
			Return New Query(Schema)
		End Function
		
		#Region "Props"
		  
		''' <summary>
		''' The XML attribute uses the property spelling "Pk_", not the column name "PK_".
		''' </summary>
		<XmlAttribute("Pk_RelacaoUtilizadorExternoAluno")> _
		Public Property Pk_RelacaoUtilizadorExternoAluno As Integer 
		  Get
			' There is no null check here because the key column is declared not nullable, unlike
			' every other non-text column.
			Return GetColumnValue(Of Integer)(Columns.Pk_RelacaoUtilizadorExternoAluno)
		  End Get
		  Set
			' Update uses this setter to tell Save which existing row to change.
			SetColumnValue(Columns.Pk_RelacaoUtilizadorExternoAluno, Value)
		  End Set
		End Property
		  
		''' <summary>
		''' Serialization reads this getter, so a NULL FK_Parentesco is written to XML as 0.
		''' </summary>
		<XmlAttribute("Fk_Parentesco")> _
		Public Property Fk_Parentesco As Integer 
		  Get
			' A NULL column reads as 0 because Nothing converts to the Integer default. NULL and a
			' stored 0 therefore look the same here, and only Fk_ParentescoHasValue tells them
			' apart.
			If GetColumnValue(Of integer?)(Columns.Fk_Parentesco) Is Nothing Then
			Return Nothing
			Else
			' This second read runs only once the first has shown the column is not NULL, and it
			' reads the value as a plain Integer.
			Return GetColumnValue(Of integer)(Columns.Fk_Parentesco)
			End If
		  End Get
		  Set
			' Value is an Integer, so this setter always stores a number. The only way to write
			' NULL is Fk_ParentescoHasValue = False.
			SetColumnValue(Columns.Fk_Parentesco, Value)
    	  End Set
		End Property
    
    	''' <summary>
    	''' This property is excluded from XML, so a serialized record carries only the
    	''' Fk_Parentesco value. After an XML round trip a NULL arrives as 0, and saving it then
    	''' stores 0.
    	''' </summary>
    	<XmlIgnore()> _    
    	Public Property Fk_ParentescoHasValue As Boolean 
		  Get
            If GetColumnValue(Of integer?)(Columns.Fk_Parentesco) Is Nothing Then
    		    Return False
            Else 
		        Return True
		    End If
		  End Get
		  Set
		    ' Setting False writes NULL. Setting True only fills a NULL column with 0 and leaves
		    ' any existing value as it is, so it never overwrites a stored key.
		    If Value = False Then
	            SetColumnValue(Columns.Fk_Parentesco, Nothing)
    		Else
                ' This branch runs only when Value is True, so the test comes down to the NULL
                ' check. VB's And evaluates both sides, so the column is read every time.
                If value And GetColumnValue(Of integer?)(Columns.Fk_Parentesco) Is Nothing Then
                    ' Example: if the column is NULL, setting True stores 0, after which
                    ' Fk_Parentesco reads 0 and HasValue reads True. If 7 is stored, setting True
                    ' leaves 7.
                    SetColumnValue(Columns.Fk_Parentesco, CType(0, Integer))
                End If
		    End If
		  End Set
		End Property
		
  
		<XmlAttribute("Fk_UtilizadorExterno")> _
		Public Property Fk_UtilizadorExterno As Integer 
		  Get
			' NULL reads as 0 here as well. Fk_UtilizadorExternoHasValue tells a missing user
			' apart from a stored 0.
			If GetColumnValue(Of integer?)(Columns.Fk_UtilizadorExterno) Is Nothing Then
			Return Nothing
			Else
			Return GetColumnValue(Of integer)(Columns.Fk_UtilizadorExterno)
			End If
		  End Get
		  Set
			' Any Integer is stored, 0 included. Once 0 is stored, Fk_UtilizadorExternoHasValue
			' reads True, although Fk_UtilizadorExterno looks the same as it did for NULL.
			SetColumnValue(Columns.Fk_UtilizadorExterno, Value)
    	  End Set
		End Property
    
    	<XmlIgnore()> _    
    	Public Property Fk_UtilizadorExternoHasValue As Boolean 
		  Get
            If GetColumnValue(Of integer?)(Columns.Fk_UtilizadorExterno) Is Nothing Then
    		    Return False
            Else 
		        Return True
		    End If
		  End Get
		  Set
		    ' False writes NULL, and True only turns a NULL into 0.
		    If Value = False Then
	            SetColumnValue(Columns.Fk_UtilizadorExterno, Nothing)
    		Else
                If value And GetColumnValue(Of integer?)(Columns.Fk_UtilizadorExterno) Is Nothing Then
                    ' Example: a NULL column becomes 0 here, while an existing 15 is left
                    ' untouched.
                    SetColumnValue(Columns.Fk_UtilizadorExterno, CType(0, Integer))
                End If
		    End If
		  End Set
		End Property
		
  
		<XmlAttribute("Processo")> _
		Public Property Processo As Integer 
		  Get
			' A NULL process number reads as 0. Check ProcessoHasValue before treating 0 as a real
			' number.
			If GetColumnValue(Of integer?)(Columns.Processo) Is Nothing Then
			Return Nothing
			Else
			Return GetColumnValue(Of integer)(Columns.Processo)
			End If
		  End Get
		  Set
			' Like the other Integer setters, this one always writes a number, so a caller who
			' passes 0 stores 0 and not NULL.
			SetColumnValue(Columns.Processo, Value)
    	  End Set
		End Property
    
    	<XmlIgnore()> _    
    	Public Property ProcessoHasValue As Boolean 
		  Get
            If GetColumnValue(Of integer?)(Columns.Processo) Is Nothing Then
    		    Return False
            Else 
		        Return True
		    End If
		  End Get
		  Set
		    ' False writes NULL, and True only turns a NULL into 0, keeping any existing process
		    ' number.
		    If Value = False Then
	            SetColumnValue(Columns.Processo, Nothing)
    		Else
                ' Example: with Processo NULL, setting ProcessoHasValue to True stores 0. With
                ' 1234 stored, it stays 1234.
                If value And GetColumnValue(Of integer?)(Columns.Processo) Is Nothing Then
                    SetColumnValue(Columns.Processo, CType(0, Integer))
                End If
		    End If
		  End Set
		End Property
		
  
		<XmlAttribute("PodeConsultar")> _
		Public Property PodeConsultar As Boolean 
		  Get
			' NULL reads as False, exactly like a stored False. Use PodeConsultarHasValue to
			' separate the two when a missing permission must be handled differently from a denied
			' one.
			If GetColumnValue(Of boolean?)(Columns.PodeConsultar) Is Nothing Then
			Return Nothing
			Else
			' This line is reached only when the column holds True or False, and it returns the
			' value as stored.
			Return GetColumnValue(Of boolean)(Columns.PodeConsultar)
			End If
		  End Get
		  Set
			' Stores True or False. A Boolean cannot carry NULL, so clearing the column takes
			' PodeConsultarHasValue = False.
			SetColumnValue(Columns.PodeConsultar, Value)
    	  End Set
		End Property
    
    	<XmlIgnore()> _    
    	Public Property PodeConsultarHasValue As Boolean 
		  Get
            If GetColumnValue(Of boolean?)(Columns.PodeConsultar) Is Nothing Then
    		    Return False
            Else 
		        Return True
		    End If
		  End Get
		  Set
		    If Value = False Then
	            ' Writes NULL. Afterwards PodeConsultar still reads False, and
	            ' PodeConsultarHasValue now reads False as well.
	            SetColumnValue(Columns.PodeConsultar, Nothing)
    		Else
                If value And GetColumnValue(Of boolean?)(Columns.PodeConsultar) Is Nothing Then
                    ' CType(0, Boolean) is False. Switching the flag on for a NULL column
                    ' therefore stores False and never grants the permission.
                    SetColumnValue(Columns.PodeConsultar, CType(0, Boolean))
                End If
		    End If
		  End Set
		End Property
		
  
		<XmlAttribute("PodeJustificarFaltas")> _
		Public Property PodeJustificarFaltas As Boolean 
		  Get
			If GetColumnValue(Of boolean?)(Columns.PodeJustificarFaltas) Is Nothing Then
			' Returning Nothing from a Boolean property gives False, the same NULL handling that
			' PodeConsultar uses.
			Return Nothing
			Else
			Return GetColumnValue(Of boolean)(Columns.PodeJustificarFaltas)
			End If
		  End Get
		  Set
			SetColumnValue(Columns.PodeJustificarFaltas, Value)
    	  End Set
		End Property
    
    	<XmlIgnore()> _    
    	Public Property PodeJustificarFaltasHasValue As Boolean 
		  Get
            If GetColumnValue(Of boolean?)(Columns.PodeJustificarFaltas) Is Nothing Then
    		    Return False
            Else 
		        Return True
		    End If
		  End Get
		  Set
		    If Value = False Then
	            SetColumnValue(Columns.PodeJustificarFaltas, Nothing)
    		Else
                If value And GetColumnValue(Of boolean?)(Columns.PodeJustificarFaltas) Is Nothing Then
                    ' As with PodeConsultarHasValue, switching this on for a NULL column stores
                    ' False. PodeJustificarFaltas reads False both before and after.
                    SetColumnValue(Columns.PodeJustificarFaltas, CType(0, Boolean))
                End If
		    End If
		  End Set
		End Property
		
  
		<XmlAttribute("RecebeMenssagens")> _
		Public Property RecebeMenssagens As Boolean 
		  Get
			If GetColumnValue(Of boolean?)(Columns.RecebeMenssagens) Is Nothing Then
			' The column here is RecebeMenssagens at index 6, not RecebeMensagensConsulta at index
			' 15.
			Return Nothing
			Else
			Return GetColumnValue(Of boolean)(Columns.RecebeMenssagens)
			End If
		  End Get
		  Set
			SetColumnValue(Columns.RecebeMenssagens, Value)
    	  End Set
		End Property
    
    	<XmlIgnore()> _    
    	Public Property RecebeMenssagensHasValue As Boolean 
		  Get
            If GetColumnValue(Of boolean?)(Columns.RecebeMenssagens) Is Nothing Then
    		    Return False
            Else 
		        Return True
		    End If
		  End Get
		  Set
		    If Value = False Then
	            SetColumnValue(Columns.RecebeMenssagens, Nothing)
    		Else
                If value And GetColumnValue(Of boolean?)(Columns.RecebeMenssagens) Is Nothing Then
                    ' Example: NULL becomes a stored False, and a stored True stays True.
                    SetColumnValue(Columns.RecebeMenssagens, CType(0, Boolean))
                End If
		    End If
		  End Set
		End Property
		
  
		<XmlAttribute("RecebeInfoEE")> _
		Public Property RecebeInfoEE As Boolean 
		  Get
			If GetColumnValue(Of boolean?)(Columns.RecebeInfoEE) Is Nothing Then
			Return Nothing
			Else
			Return GetColumnValue(Of boolean)(Columns.RecebeInfoEE)
			End If
		  End Get
		  Set
			SetColumnValue(Columns.RecebeInfoEE, Value)
    	  End Set
		End Property
    
    	<XmlIgnore()> _    
    	Public Property RecebeInfoEEHasValue As Boolean 
		  Get
            If GetColumnValue(Of boolean?)(Columns.RecebeInfoEE) Is Nothing Then
    		    Return False
            Else 
		        Return True
		    End If
		  End Get
		  Set
		    If Value = False Then
	            SetColumnValue(Columns.RecebeInfoEE, Nothing)
    		Else
                If value And GetColumnValue(Of boolean?)(Columns.RecebeInfoEE) Is Nothing Then
                    ' The rule is the same: NULL becomes False and any existing value is kept.
                    SetColumnValue(Columns.RecebeInfoEE, CType(0, Boolean))
                End If
		    End If
		  End Set
		End Property
		
  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime 
		  Get
			' A NULL date reads as 1 January 1900 instead of failing. Callers that compare dates
			' must treat that value as unset or check CreatedOnHasValue.
			If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
			' The substitute date is built fresh on each read. It compares equal to New
			' DateTime(1900,1,1) and reflects no stored value.
			Return New DateTime(1900,1,1)
			Else
			Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
			End If
		  End Get
		  Set
			' Any DateTime is written as given, with no range check in this class.
			SetColumnValue(Columns.CreatedOn, Value)
    	  End Set
		End Property
    
    	<XmlIgnore()> _    
    	Public Property CreatedOnHasValue As Boolean 
		  Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
    		    Return False
            Else 
		        Return True
		    End If
		  End Get
		  Set
		    If Value = False Then
	            SetColumnValue(Columns.CreatedOn, Nothing)
    		Else
                ' Switching the flag on for a NULL date stores 1900-01-01, the same value the
                ' getter already reports for NULL. The two states then differ only in the
                ' database.
                If value And GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
                End If
		    End If
		  End Set
		End Property
		
  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String 
		  Get
			' This text column has neither a substitute value nor a HasValue companion. The getter
			' returns whatever GetColumnValue gives for it.
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		  End Get
		  Set
			' The 250-character limit declared in the schema is not checked in this setter.
			SetColumnValue(Columns.CreatedBy, Value)
		  End Set
		End Property
			
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime 
		  Get
			' A NULL modification date reads as 1 January 1900, like CreatedOn.
			If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
			Return New DateTime(1900,1,1)
			Else
			Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
			End If
		  End Get
		  Set
			' No code in this class assigns ModifiedOn by itself. It changes only when a caller
			' sets it or passes a date to Insert or Update.
			SetColumnValue(Columns.ModifiedOn, Value)
    	  End Set
		End Property
    
    	<XmlIgnore()> _    
    	Public Property ModifiedOnHasValue As Boolean 
		  Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
    		    Return False
            Else 
		        Return True
		    End If
		  End Get
		  Set
		    If Value = False Then
	            SetColumnValue(Columns.ModifiedOn, Nothing)
    		Else
                If value And GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                    ' Example: switching this on for a NULL ModifiedOn stores 1900-01-01, and
                    ' ModifiedOn reads the same value before and after.
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
                End If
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
			
		  
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As DateTime 
		  Get
			' A NULL DeletedOn reads as 1 January 1900. DeletedOnHasValue is the only way to tell
			' whether a deleted date was really stored.
			If GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing Then
			Return New DateTime(1900,1,1)
			Else
			Return GetColumnValue(Of DateTime)(Columns.DeletedOn)
			End If
		  End Get
		  Set
			' Setting any date here, 1900-01-01 included, makes DeletedOnHasValue read True.
			SetColumnValue(Columns.DeletedOn, Value)
    	  End Set
		End Property
    
    	<XmlIgnore()> _    
    	Public Property DeletedOnHasValue As Boolean 
		  Get
            If GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing Then
    		    Return False
            Else 
		        Return True
		    End If
		  End Get
		  Set
		    If Value = False Then
	            ' Clearing the flag writes NULL back, so DeletedOnHasValue becomes False while
	            ' DeletedOn keeps reading 1900-01-01.
	            SetColumnValue(Columns.DeletedOn, Nothing)
    		Else
                If value And GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900,1,1))
                End If
		    End If
		  End Set
		End Property
		
  
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String 
		  Get
			Return GetColumnValue(Of String)(Columns.DeletedBy)
		  End Get
		  Set
			' DeletedBy is set independently of DeletedOn, and nothing here requires the two to be
			' set together.
			SetColumnValue(Columns.DeletedBy, Value)
		  End Set
		End Property
			
		  
		<XmlAttribute("PodeConsultarConsulta")> _
		Public Property PodeConsultarConsulta As Boolean 
		  Get
			If GetColumnValue(Of boolean?)(Columns.PodeConsultarConsulta) Is Nothing Then
			Return Nothing
			Else
			Return GetColumnValue(Of boolean)(Columns.PodeConsultarConsulta)
			End If
		  End Get
		  Set
			' Like the other Boolean setters, this one cannot write NULL.
			SetColumnValue(Columns.PodeConsultarConsulta, Value)
    	  End Set
		End Property
    
    	<XmlIgnore()> _    
    	Public Property PodeConsultarConsultaHasValue As Boolean 
		  Get
            If GetColumnValue(Of boolean?)(Columns.PodeConsultarConsulta) Is Nothing Then
    		    Return False
            Else 
		        Return True
		    End If
		  End Get
		  Set
		    If Value = False Then
	            SetColumnValue(Columns.PodeConsultarConsulta, Nothing)
    		Else
                If value And GetColumnValue(Of boolean?)(Columns.PodeConsultarConsulta) Is Nothing Then
                    SetColumnValue(Columns.PodeConsultarConsulta, CType(0, Boolean))
                End If
		    End If
		  End Set
		End Property
		
  
		<XmlAttribute("RecebeMensagensConsulta")> _
		Public Property RecebeMensagensConsulta As Boolean 
		  Get
			If GetColumnValue(Of boolean?)(Columns.RecebeMensagensConsulta) Is Nothing Then
			Return Nothing
			Else
			Return GetColumnValue(Of boolean)(Columns.RecebeMensagensConsulta)
			End If
		  End Get
		  Set
			' This is the RecebeMensagensConsulta column at index 15, which is separate from
			' RecebeMenssagens at index 6.
			SetColumnValue(Columns.RecebeMensagensConsulta, Value)
    	  End Set
		End Property
    
    	<XmlIgnore()> _    
    	Public Property RecebeMensagensConsultaHasValue As Boolean 
		  Get
            If GetColumnValue(Of boolean?)(Columns.RecebeMensagensConsulta) Is Nothing Then
    		    Return False
            Else 
		        Return True
		    End If
		  End Get
		  Set
		    If Value = False Then
	            SetColumnValue(Columns.RecebeMensagensConsulta, Nothing)
    		Else
                If value And GetColumnValue(Of boolean?)(Columns.RecebeMensagensConsulta) Is Nothing Then
                    SetColumnValue(Columns.RecebeMensagensConsulta, CType(0, Boolean))
                End If
		    End If
		  End Set
		End Property
		
  
		<XmlAttribute("JustificaFaltasConsulta")> _
		Public Property JustificaFaltasConsulta As Boolean 
		  Get
			If GetColumnValue(Of boolean?)(Columns.JustificaFaltasConsulta) Is Nothing Then
			Return Nothing
			Else
			Return GetColumnValue(Of boolean)(Columns.JustificaFaltasConsulta)
			End If
		  End Get
		  Set
			SetColumnValue(Columns.JustificaFaltasConsulta, Value)
    	  End Set
		End Property
    
    	<XmlIgnore()> _    
    	Public Property JustificaFaltasConsultaHasValue As Boolean 
		  Get
            If GetColumnValue(Of boolean?)(Columns.JustificaFaltasConsulta) Is Nothing Then
    		    Return False
            Else 
		        Return True
		    End If
		  End Get
		  Set
		    If Value = False Then
	            SetColumnValue(Columns.JustificaFaltasConsulta, Nothing)
    		Else
                If value And GetColumnValue(Of boolean?)(Columns.JustificaFaltasConsulta) Is Nothing Then
                    ' Here too, switching on a NULL column stores False.
                    SetColumnValue(Columns.JustificaFaltasConsulta, CType(0, Boolean))
                End If
		    End If
		  End Set
		End Property
		
  
		<XmlAttribute("MesmaInfoEEConsulta")> _
		Public Property MesmaInfoEEConsulta As Boolean 
		  Get
			If GetColumnValue(Of boolean?)(Columns.MesmaInfoEEConsulta) Is Nothing Then
			Return Nothing
			Else
			Return GetColumnValue(Of boolean)(Columns.MesmaInfoEEConsulta)
			End If
		  End Get
		  Set
			SetColumnValue(Columns.MesmaInfoEEConsulta, Value)
    	  End Set
		End Property
    
    	<XmlIgnore()> _    
    	Public Property MesmaInfoEEConsultaHasValue As Boolean 
		  Get
            If GetColumnValue(Of boolean?)(Columns.MesmaInfoEEConsulta) Is Nothing Then
    		    Return False
            Else 
		        Return True
		    End If
		  End Get
		  Set
		    If Value = False Then
	            SetColumnValue(Columns.MesmaInfoEEConsulta, Nothing)
    		Else
                If value And GetColumnValue(Of boolean?)(Columns.MesmaInfoEEConsulta) Is Nothing Then
                    SetColumnValue(Columns.MesmaInfoEEConsulta, CType(0, Boolean))
                End If
		    End If
		  End Set
		End Property
		
  
		<XmlAttribute("MesmaInfoEEApp")> _
		Public Property MesmaInfoEEApp As Boolean 
		  Get
			If GetColumnValue(Of boolean?)(Columns.MesmaInfoEEApp) Is Nothing Then
			Return Nothing
			Else
			Return GetColumnValue(Of boolean)(Columns.MesmaInfoEEApp)
			End If
		  End Get
		  Set
			' MesmaInfoEEApp is independent of MesmaInfoEEConsulta, and setting one never changes
			' the other.
			SetColumnValue(Columns.MesmaInfoEEApp, Value)
    	  End Set
		End Property
    
    	<XmlIgnore()> _    
    	Public Property MesmaInfoEEAppHasValue As Boolean 
		  Get
            If GetColumnValue(Of boolean?)(Columns.MesmaInfoEEApp) Is Nothing Then
    		    Return False
            Else 
		        Return True
		    End If
		  End Get
		  Set
		    If Value = False Then
	            SetColumnValue(Columns.MesmaInfoEEApp, Nothing)
    		Else
                If value And GetColumnValue(Of boolean?)(Columns.MesmaInfoEEApp) Is Nothing Then
                    SetColumnValue(Columns.MesmaInfoEEApp, CType(0, Boolean))
                End If
		    End If
		  End Set
		End Property
		
  
		<XmlAttribute("FaturacaoDisponivelConsulta")> _
		Public Property FaturacaoDisponivelConsulta As Boolean 
		  Get
			If GetColumnValue(Of boolean?)(Columns.FaturacaoDisponivelConsulta) Is Nothing Then
			Return Nothing
			Else
			Return GetColumnValue(Of boolean)(Columns.FaturacaoDisponivelConsulta)
			End If
		  End Get
		  Set
			' FaturacaoDisponivelConsulta and FaturacaoDisponivelApp are stored separately, so
			' each must be set on its own.
			SetColumnValue(Columns.FaturacaoDisponivelConsulta, Value)
    	  End Set
		End Property
    
    	<XmlIgnore()> _    
    	Public Property FaturacaoDisponivelConsultaHasValue As Boolean 
		  Get
            If GetColumnValue(Of boolean?)(Columns.FaturacaoDisponivelConsulta) Is Nothing Then
    		    Return False
            Else 
		        Return True
		    End If
		  End Get
		  Set
		    If Value = False Then
	            SetColumnValue(Columns.FaturacaoDisponivelConsulta, Nothing)
    		Else
                If value And GetColumnValue(Of boolean?)(Columns.FaturacaoDisponivelConsulta) Is Nothing Then
                    SetColumnValue(Columns.FaturacaoDisponivelConsulta, CType(0, Boolean))
                End If
		    End If
		  End Set
		End Property
		
  
		<XmlAttribute("FaturacaoDisponivelApp")> _
		Public Property FaturacaoDisponivelApp As Boolean 
		  Get
			If GetColumnValue(Of boolean?)(Columns.FaturacaoDisponivelApp) Is Nothing Then
			Return Nothing
			Else
			Return GetColumnValue(Of boolean)(Columns.FaturacaoDisponivelApp)
			End If
		  End Get
		  Set
			SetColumnValue(Columns.FaturacaoDisponivelApp, Value)
    	  End Set
		End Property
    
    	<XmlIgnore()> _    
    	Public Property FaturacaoDisponivelAppHasValue As Boolean 
		  Get
            If GetColumnValue(Of boolean?)(Columns.FaturacaoDisponivelApp) Is Nothing Then
    		    Return False
            Else 
		        Return True
		    End If
		  End Get
		  Set
		    If Value = False Then
	            SetColumnValue(Columns.FaturacaoDisponivelApp, Nothing)
    		Else
                If value And GetColumnValue(Of boolean?)(Columns.FaturacaoDisponivelApp) Is Nothing Then
                    SetColumnValue(Columns.FaturacaoDisponivelApp, CType(0, Boolean))
                End If
		    End If
		  End Set
		End Property
		
  
		<XmlAttribute("InovarSigeDisponivelApp")> _
		Public Property InovarSigeDisponivelApp As Boolean 
		  Get
			If GetColumnValue(Of boolean?)(Columns.InovarSigeDisponivelApp) Is Nothing Then
			Return Nothing
			Else
			Return GetColumnValue(Of boolean)(Columns.InovarSigeDisponivelApp)
			End If
		  End Get
		  Set
			' This is the last of the 18 nullable properties that have a HasValue companion.
			SetColumnValue(Columns.InovarSigeDisponivelApp, Value)
    	  End Set
		End Property
    
    	<XmlIgnore()> _    
    	Public Property InovarSigeDisponivelAppHasValue As Boolean 
		  Get
            If GetColumnValue(Of boolean?)(Columns.InovarSigeDisponivelApp) Is Nothing Then
    		    Return False
            Else 
		        Return True
		    End If
		  End Get
		  Set
		    If Value = False Then
	            SetColumnValue(Columns.InovarSigeDisponivelApp, Nothing)
    		Else
                If value And GetColumnValue(Of boolean?)(Columns.InovarSigeDisponivelApp) Is Nothing Then
                    ' Across all the HasValue setters, True never puts in any value other than 0,
                    ' False or 1900-01-01, depending on the column type.
                    SetColumnValue(Columns.InovarSigeDisponivelApp, CType(0, Boolean))
                End If
		    End If
		  End Set
		End Property
		
		#End Region
		
		
		#Region "ForeignKey Properties"
		
		
		#End Region	
		
		
		#Region "ActiveRecord Support Methods"
		
		''' <summary>
		''' Inserts a new record.
		''' </summary>
		Public Shared Sub Insert(varFk_Parentesco As Integer,varFk_UtilizadorExterno As Integer,varProcesso As Integer,varPodeConsultar As Boolean,varPodeJustificarFaltas As Boolean,varRecebeMenssagens As Boolean,varRecebeInfoEE As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varPodeConsultarConsulta As Boolean,varRecebeMensagensConsulta As Boolean,varJustificaFaltasConsulta As Boolean,varMesmaInfoEEConsulta As Boolean,varMesmaInfoEEApp As Boolean,varFaturacaoDisponivelConsulta As Boolean,varFaturacaoDisponivelApp As Boolean,varInovarSigeDisponivelApp As Boolean)
			' Every parameter has a non-nullable type, so each column is given a value and none
			' can be left NULL through this method. To keep a column NULL, load the record and use
			' the matching HasValue property.
			Dim item As New RelacaoUtilizadorExternoAluno()
			
			' These values are assigned after the parameterless constructor has run SetDefaults,
			' so each assignment replaces any default for its column.
			item.Fk_Parentesco = varFk_Parentesco
			
			item.Fk_UtilizadorExterno = varFk_UtilizadorExterno
			
			' A Processo of 0 is stored as 0, not as NULL.
			item.Processo = varProcesso
			
			' Each Boolean given here is stored as given, so False becomes a stored False rather
			' than NULL.
			item.PodeConsultar = varPodeConsultar
			
			item.PodeJustificarFaltas = varPodeJustificarFaltas
			
			item.RecebeMenssagens = varRecebeMenssagens
			
			item.RecebeInfoEE = varRecebeInfoEE
			
			' CreatedOn comes from the caller, not from the clock. If 1900-01-01 is passed, it
			' reads back the same way a NULL date does.
			item.CreatedOn = varCreatedOn
			
			' CreatedBy also comes from the caller, apart from the user name that is later passed
			' to Save.
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			' A DeletedOn must be given even for a row that is not deleted. Whatever date is
			' passed gets stored, and DeletedOnHasValue then reads True.
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
			item.PodeConsultarConsulta = varPodeConsultarConsulta
			
			item.RecebeMensagensConsulta = varRecebeMensagensConsulta
			
			item.JustificaFaltasConsulta = varJustificaFaltasConsulta
			
			item.MesmaInfoEEConsulta = varMesmaInfoEEConsulta
			
			item.MesmaInfoEEApp = varMesmaInfoEEApp
			
			item.FaturacaoDisponivelConsulta = varFaturacaoDisponivelConsulta
			
			item.FaturacaoDisponivelApp = varFaturacaoDisponivelApp
			
			' All 21 non-key columns are now assigned from the arguments, in schema order from
			' index 1 to 21.
			item.InovarSigeDisponivelApp = varInovarSigeDisponivelApp
		    ' Outside a web request there is no HttpContext, so the thread principal supplies the
		    ' user name. That name is passed to Save as the author of this write.
		    If (System.Web.HttpContext.Current IsNot Nothing) Then
		        ' The web path takes the name of the request's user. The constructor marked the
		        ' object as new, so this Save inserts.
		        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Code running with no web request, such as a service or a batch job, falls back
                ' to Thread.CurrentPrincipal.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub
		
		''' <summary>
		''' Updates an existing record.
		''' </summary> 
		Public Shared Sub Update(varPk_RelacaoUtilizadorExternoAluno As Integer,varFk_Parentesco As Integer,varFk_UtilizadorExterno As Integer,varProcesso As Integer,varPodeConsultar As Boolean,varPodeJustificarFaltas As Boolean,varRecebeMenssagens As Boolean,varRecebeInfoEE As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varPodeConsultarConsulta As Boolean,varRecebeMensagensConsulta As Boolean,varJustificaFaltasConsulta As Boolean,varMesmaInfoEEConsulta As Boolean,varMesmaInfoEEApp As Boolean,varFaturacaoDisponivelConsulta As Boolean,varFaturacaoDisponivelApp As Boolean,varInovarSigeDisponivelApp As Boolean)
			' Update builds a fresh object from its arguments and reads nothing from the existing
			' row first. Every field, including CreatedOn and CreatedBy, is set only from what the
			' caller passes, so pass the current values for fields that should stay as they are.
			Dim item As New RelacaoUtilizadorExternoAluno()
			
				' The key selects the row to update, so it must refer to an existing record.
				item.Pk_RelacaoUtilizadorExternoAluno = varPk_RelacaoUtilizadorExternoAluno
			
				' From here on, each column is written from an argument in the same order as in
				' Insert, so the two methods list the non-key columns identically.
				item.Fk_Parentesco = varFk_Parentesco
			
				item.Fk_UtilizadorExterno = varFk_UtilizadorExterno
			
				item.Processo = varProcesso
			
				item.PodeConsultar = varPodeConsultar
			
				item.PodeJustificarFaltas = varPodeJustificarFaltas
			
				item.RecebeMenssagens = varRecebeMenssagens
			
				item.RecebeInfoEE = varRecebeInfoEE
			
				' CreatedOn is overwritten with the argument, so passing a different date here
				' changes the stored creation date.
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
				' DeletedOn is written like every other field. Passing 1900-01-01 stores a date
				' that reads as unset but is really in the row.
				item.DeletedOn = varDeletedOn
			
				item.DeletedBy = varDeletedBy
			
				item.PodeConsultarConsulta = varPodeConsultarConsulta
			
				item.RecebeMensagensConsulta = varRecebeMensagensConsulta
			
				item.JustificaFaltasConsulta = varJustificaFaltasConsulta
			
				item.MesmaInfoEEConsulta = varMesmaInfoEEConsulta
			
				item.MesmaInfoEEApp = varMesmaInfoEEApp
			
				item.FaturacaoDisponivelConsulta = varFaturacaoDisponivelConsulta
			
				item.FaturacaoDisponivelApp = varFaturacaoDisponivelApp
			
				' All 22 columns, key included, have now been assigned from arguments.
				item.InovarSigeDisponivelApp = varInovarSigeDisponivelApp
			
			    ' Marking the object as not new makes Save issue an UPDATE keyed on
			    ' Pk_RelacaoUtilizadorExternoAluno instead of an INSERT. Without this line, the
			    ' identity key would be left to the database and a second row would be created.
			    item.IsNew = false
			' The user name is chosen the same way as in Insert, so batch and web callers are both
			' recorded.
			If (System.Web.HttpContext.Current IsNot Nothing) Then
		        ' The user name is chosen the same way as in Insert, but this time Save runs with
		        ' IsNew set to False.
		        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		#End Region
        	
		#Region "Columns Struct"
		''' <summary>
		''' Each Column property reads through Schema, so whichever one is used first can trigger
		''' the schema build.
		''' </summary>
		Public Shared ReadOnly Property Pk_RelacaoUtilizadorExternoAlunoColumn() As TableSchema.TableColumn
			Get
				' Each index follows the order in which GetTableSchema adds the columns, starting
				' with the key at 0 and ending with InovarSigeDisponivelApp at 21. Inserting,
				' removing or reordering a column there shifts every index after it.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ParentescoColumn() As TableSchema.TableColumn
			Get
				' Index 1 is FK_Parentesco, the second column added.
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_UtilizadorExternoColumn() As TableSchema.TableColumn
			Get
				' Index 2 is FK_UtilizadorExterno.
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property ProcessoColumn() As TableSchema.TableColumn
			Get
				' Index 3 is Processo.
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property PodeConsultarColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property PodeJustificarFaltasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property RecebeMenssagensColumn() As TableSchema.TableColumn
			Get
				' Index 6 returns the RecebeMenssagens column, while RecebeMensagensConsulta is at
				' index 15.
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property RecebeInfoEEColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Index 8 is CreatedOn, the first of the audit columns.
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				' Index 10 is ModifiedOn.
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				' Index 12 is DeletedOn.
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property PodeConsultarConsultaColumn() As TableSchema.TableColumn
			Get
				' Index 14 is PodeConsultarConsulta, the first column of the second Boolean group.
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property RecebeMensagensConsultaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property JustificaFaltasConsultaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property MesmaInfoEEConsultaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property MesmaInfoEEAppColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property
		
		Public Shared ReadOnly Property FaturacaoDisponivelConsultaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		
		Public Shared ReadOnly Property FaturacaoDisponivelAppColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property
		
		Public Shared ReadOnly Property InovarSigeDisponivelAppColumn() As TableSchema.TableColumn
			Get
				' Index 21 is the last column, and this schema has no Schema.Columns(22).
				Return Schema.Columns(21)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Field names follow the property spelling, and the values are the database column names.
		''' For the key columns these differ in case ("Pk_" against "PK_"), so always pass these
		''' fields rather than typing the names.
		''' </summary>
		Public Structure Columns
		
			Public x As Integer
			
			 ''' <summary>
			 ''' These fields are Shared, so they are read as Columns.Name with no instance. They
			 ''' are writable fields, not constants, and every property accessor reads them on each
			 ''' call, so each string must stay equal to its ColumnName in GetTableSchema.
			 ''' </summary>
			 Public Shared Pk_RelacaoUtilizadorExternoAluno As String = "PK_RelacaoUtilizadorExternoAluno"
			 
			 ''' <summary>
			 ''' The value is FK_Parentesco in upper case, while the field and the property are
			 ''' spelled Fk_Parentesco.
			 ''' </summary>
			 Public Shared Fk_Parentesco As String = "FK_Parentesco"
			 
			 Public Shared Fk_UtilizadorExterno As String = "FK_UtilizadorExterno"
			 
			 Public Shared Processo As String = "Processo"
			 
			 Public Shared PodeConsultar As String = "PodeConsultar"
			 
			 Public Shared PodeJustificarFaltas As String = "PodeJustificarFaltas"
			 
			 Public Shared RecebeMenssagens As String = "RecebeMenssagens"
			 
			 Public Shared RecebeInfoEE As String = "RecebeInfoEE"
			 
			 Public Shared CreatedOn As String = "CreatedOn"
			 
			 Public Shared CreatedBy As String = "CreatedBy"
			 
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 
			 Public Shared ModifiedBy As String = "ModifiedBy"
			 
			 Public Shared DeletedOn As String = "DeletedOn"
			 
			 Public Shared DeletedBy As String = "DeletedBy"
			 
			 Public Shared PodeConsultarConsulta As String = "PodeConsultarConsulta"
			 
			 Public Shared RecebeMensagensConsulta As String = "RecebeMensagensConsulta"
			 
			 Public Shared JustificaFaltasConsulta As String = "JustificaFaltasConsulta"
			 
			 Public Shared MesmaInfoEEConsulta As String = "MesmaInfoEEConsulta"
			 
			 Public Shared MesmaInfoEEApp As String = "MesmaInfoEEApp"
			 
			 Public Shared FaturacaoDisponivelConsulta As String = "FaturacaoDisponivelConsulta"
			 
			 Public Shared FaturacaoDisponivelApp As String = "FaturacaoDisponivelApp"
			 
			 ''' <summary>
			 ''' This is the last of the 22 column names, one for each column that GetTableSchema
			 ''' adds.
			 ''' </summary>
			 Public Shared InovarSigeDisponivelApp As String = "InovarSigeDisponivelApp"
			
		End Structure
		#End Region	
    End Class
End Namespace
