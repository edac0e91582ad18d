' Maps rows of the dbo.FicheiroADSE table to a SubSonic active record, with one typed property per
' column and shared helpers that insert or update a row in a single call. Every constructor first
' runs SetSQLProps, which builds the table schema, stores it in BaseSchema and registers it with
' the data provider. The Schema property, CreateQuery and the typed column accessors all read that
' shared schema. Properties read and write values through GetColumnValue and SetColumnValue, using
' the names held in the Columns structure. Nullable integer and date columns appear as plain
' values with a companion HasValue flag, so callers must check the flag to tell a stored null from
' the substitute value.
#Region " Namespaces "
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
#End Region


Namespace LorroTix.DALVENC
#Region " Record "
''' <summary>
''' Active record class for the FicheiroADSE table
''' </summary>
<System.Serializable()> _
Public Class FicheiroADSE
    Inherits ActiveRecord(Of FicheiroADSE)
    
#Region " .ctor "
    
    ''' <summary>
    ''' Creates a fresh row. The schema is built first so that SetDefaults has the column list to
    ''' work from, and MarkNew flags the instance so that a later Save inserts rather than updates.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        Me.InitSetDefaults()
        MarkNew
    End Sub
    
    ''' <summary>
    ''' Unlike the other constructors, this one never calls InitSetDefaults. Database defaults are
    ''' applied through ForceDefaults only when useDatabaseDefaults is True; with False, no defaults
    ''' are applied before the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Wraps the base SetDefaults so that three constructors share one call; the
    ''' useDatabaseDefaults constructor skips it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. Defaults are set before LoadByKey so that the loaded
    ''' values replace them.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        Me.InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads by an arbitrary column. columnName should be one of the Columns constants, such as
    ''' Columns.Nipc, which holds the database spelling "NIPC".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        Me.InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
#End Region
    
#Region " Schema and Query Accessor  "
	''' <summary>
	''' Every constructor calls this before touching column values. The real work, and the guard
	''' against building the schema twice, are in GetTableSchema.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub

    ''' <summary>
    ''' Builds the schema lazily when BaseSchema is still Nothing, so shared members such as
    ''' CreateQuery and the typed column accessors work before any instance exists.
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
    ''' Builds the column definitions only while IsSchemaInitialized is False, then stores the table
    ''' in BaseSchema and registers it with the named provider. The order of the Columns.Add calls
    ''' is a contract: the typed column accessors below fetch columns by index, so ID must stay at 0
    ''' and AlteradoPor at 12. Inserting or reordering a column here means renumbering those
    ''' accessors.
    ''' </summary>
    Private Shared Sub GetTableSchema()           
        If Not IsSchemaInitialized Then        
            'Schema declaration
            Dim schemaTable As TableSchema.Table = new TableSchema.Table("FicheiroADSE", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schemaTable.Columns = new TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"

            ' ID is the auto-incremented, non-null primary key. For that reason Insert never sets
            ' it, and Update must supply it.
            Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False
            schemaTable.Columns.Add(colvarId)

            ' Ano and Mes are nullable integers, and their properties below map a null to 0.
            Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            schemaTable.Columns.Add(colvarAno)

            Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            schemaTable.Columns.Add(colvarMes)

            Dim colvarCodigoServico As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCodigoServico.ColumnName = "CodigoServico"
            ' Text columns use DbType.AnsiString with the MaxLength shown: 50, 255 or 10
            ' characters. No property in this class checks those lengths.
            colvarCodigoServico.DataType = DbType.AnsiString
            colvarCodigoServico.MaxLength = 50
            colvarCodigoServico.AutoIncrement = False
            colvarCodigoServico.IsNullable = True
            colvarCodigoServico.IsPrimaryKey = False
            colvarCodigoServico.IsForeignKey = False
            colvarCodigoServico.IsReadOnly = False
            schemaTable.Columns.Add(colvarCodigoServico)

            Dim colvarNipc As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The database column is spelled NIPC, while the property and Columns member are Nipc.
            ' Columns.Nipc holds the exact database spelling.
            colvarNipc.ColumnName = "NIPC"
            colvarNipc.DataType = DbType.AnsiString
            colvarNipc.MaxLength = 50
            colvarNipc.AutoIncrement = False
            colvarNipc.IsNullable = True
            colvarNipc.IsPrimaryKey = False
            colvarNipc.IsForeignKey = False
            colvarNipc.IsReadOnly = False
            schemaTable.Columns.Add(colvarNipc)

            Dim colvarNomeEntidade As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNomeEntidade.ColumnName = "NomeEntidade"
            colvarNomeEntidade.DataType = DbType.AnsiString
            colvarNomeEntidade.MaxLength = 255
            colvarNomeEntidade.AutoIncrement = False
            colvarNomeEntidade.IsNullable = True
            colvarNomeEntidade.IsPrimaryKey = False
            colvarNomeEntidade.IsForeignKey = False
            colvarNomeEntidade.IsReadOnly = False
            schemaTable.Columns.Add(colvarNomeEntidade)

            Dim colvarReferenciaDUC As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarReferenciaDUC.ColumnName = "ReferenciaDUC"
            colvarReferenciaDUC.DataType = DbType.AnsiString
            colvarReferenciaDUC.MaxLength = 50
            colvarReferenciaDUC.AutoIncrement = False
            colvarReferenciaDUC.IsNullable = True
            colvarReferenciaDUC.IsPrimaryKey = False
            colvarReferenciaDUC.IsForeignKey = False
            colvarReferenciaDUC.IsReadOnly = False
            schemaTable.Columns.Add(colvarReferenciaDUC)

            Dim colvarRetencaoOE As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarRetencaoOE.ColumnName = "RetencaoOE"
            colvarRetencaoOE.DataType = DbType.AnsiString
            ' RetencaoOE is the shortest text column, limited to 10 characters.
            colvarRetencaoOE.MaxLength = 10
            colvarRetencaoOE.AutoIncrement = False
            colvarRetencaoOE.IsNullable = True
            colvarRetencaoOE.IsPrimaryKey = False
            colvarRetencaoOE.IsForeignKey = False
            colvarRetencaoOE.IsReadOnly = False
            schemaTable.Columns.Add(colvarRetencaoOE)

            Dim colvarNumeroSequencial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumeroSequencial.ColumnName = "NumeroSequencial"
            colvarNumeroSequencial.DataType = DbType.AnsiString
            colvarNumeroSequencial.MaxLength = 50
            colvarNumeroSequencial.AutoIncrement = False
            colvarNumeroSequencial.IsNullable = True
            colvarNumeroSequencial.IsPrimaryKey = False
            colvarNumeroSequencial.IsForeignKey = False
            colvarNumeroSequencial.IsReadOnly = False
            schemaTable.Columns.Add(colvarNumeroSequencial)

            Dim colvarCriadoEm As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCriadoEm.ColumnName = "CriadoEm"
            ' CriadoEm and AlteradoEm are nullable dates, and their getters substitute a fixed
            ' placeholder DateTime for null.
            colvarCriadoEm.DataType = DbType.DateTime
            colvarCriadoEm.MaxLength = 0
            colvarCriadoEm.AutoIncrement = False
            colvarCriadoEm.IsNullable = True
            colvarCriadoEm.IsPrimaryKey = False
            colvarCriadoEm.IsForeignKey = False
            colvarCriadoEm.IsReadOnly = False
            schemaTable.Columns.Add(colvarCriadoEm)

            Dim colvarCriadoPor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCriadoPor.ColumnName = "CriadoPor"
            colvarCriadoPor.DataType = DbType.AnsiString
            colvarCriadoPor.MaxLength = 255
            colvarCriadoPor.AutoIncrement = False
            colvarCriadoPor.IsNullable = True
            colvarCriadoPor.IsPrimaryKey = False
            colvarCriadoPor.IsForeignKey = False
            colvarCriadoPor.IsReadOnly = False
            schemaTable.Columns.Add(colvarCriadoPor)

            Dim colvarAlteradoEm As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAlteradoEm.ColumnName = "AlteradoEm"
            colvarAlteradoEm.DataType = DbType.DateTime
            colvarAlteradoEm.MaxLength = 0
            colvarAlteradoEm.AutoIncrement = False
            colvarAlteradoEm.IsNullable = True
            colvarAlteradoEm.IsPrimaryKey = False
            colvarAlteradoEm.IsForeignKey = False
            colvarAlteradoEm.IsReadOnly = False
            schemaTable.Columns.Add(colvarAlteradoEm)

            Dim colvarAlteradoPor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAlteradoPor.ColumnName = "AlteradoPor"
            colvarAlteradoPor.DataType = DbType.AnsiString
            colvarAlteradoPor.MaxLength = 255
            colvarAlteradoPor.AutoIncrement = False
            colvarAlteradoPor.IsNullable = True
            colvarAlteradoPor.IsPrimaryKey = False
            colvarAlteradoPor.IsForeignKey = False
            colvarAlteradoPor.IsReadOnly = False
            schemaTable.Columns.Add(colvarAlteradoPor)

            ' Assigning BaseSchema is what makes the Schema property stop rebuilding the table.
            ' The same table object is then handed to the provider under the table name.
            BaseSchema = schemaTable      
            'Add this table to the provider
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("FicheiroADSE",schemaTable)
        End If
    End Sub
    
    ''' <summary>
    ''' Returns a Query bound to this table. Because it goes through Schema, the schema is built
    ''' first if no instance has built it yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region
    
#Region " Props "
  
    ''' <summary>
    ''' Id is a non-nullable Integer and is read without a null check, unlike Ano and Mes.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set
            SetColumnValue(Columns.Id, value)
        End Set
    End Property
  
    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            ' A stored null reads as 0, so this getter cannot tell a null year from 0; AnoHasValue
            ' gives that distinction. Example: a row with a null Ano returns 0 here and False from
            ' AnoHasValue.
            Dim storedValue As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
            If Not storedValue.HasValue Then
                Return 0
            Else
                Return storedValue.Value
            End If
        End Get
        Set
            ' Assigning any Integer, including 0, stores a value. The column can only be reset to
            ' null through AnoHasValue.
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Excluded from XML serialization because it is a view over the same Ano column, not separate
    ''' state.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoHasValue As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Ano) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        set
            ' Setting False writes null. Setting True writes 0 only when the column is null and
            ' otherwise keeps the current value. Example: an Ano of 5 stays 5 when set True and
            ' becomes null when set False; a null Ano becomes 0 when set True.
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
            If Not value Then
                SetColumnValue(Columns.Ano, Nothing)
            Else
                If value And (currentValue Is Nothing) Then
                    SetColumnValue(Columns.Ano, 0)
                End If                      
            End If
        End Set
    End Property  
    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            ' Uses the same null-to-0 mapping as Ano; MesHasValue tells a stored null from an
            ' explicit 0.
            Dim storedValue As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            If Not storedValue.HasValue Then
                Return 0
            Else
                Return storedValue.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property MesHasValue As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Mes) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        set
            ' Follows the same rules as AnoHasValue: False clears the column to null, and True
            ' fills in 0 only when the column is null.
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            Else
                If value And (currentValue Is Nothing) Then
                    SetColumnValue(Columns.Mes, 0)
                End If                      
            End If
        End Set
    End Property  
    ''' <summary>
    ''' String properties return whatever GetColumnValue yields, so a null column comes back as
    ''' Nothing with no substitute. That is why they have no HasValue companion.
    ''' </summary>
    <XmlAttribute("CodigoServico")> _
    Public Property CodigoServico() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoServico)
        End Get
        Set
            SetColumnValue(Columns.CodigoServico, value)
        End Set
    End Property
  
    <XmlAttribute("Nipc")> _
    Public Property Nipc() As String
        Get
            ' Reads the database column NIPC through Columns.Nipc.
            Return GetColumnValue(Of String)(Columns.Nipc)
        End Get
        Set
            SetColumnValue(Columns.Nipc, value)
        End Set
    End Property
  
    <XmlAttribute("NomeEntidade")> _
    Public Property NomeEntidade() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeEntidade)
        End Get
        Set
            SetColumnValue(Columns.NomeEntidade, value)
        End Set
    End Property
  
    <XmlAttribute("ReferenciaDUC")> _
    Public Property ReferenciaDUC() As String
        Get
            Return GetColumnValue(Of String)(Columns.ReferenciaDUC)
        End Get
        Set
            SetColumnValue(Columns.ReferenciaDUC, value)
        End Set
    End Property
  
    <XmlAttribute("RetencaoOE")> _
    Public Property RetencaoOE() As String
        Get
            Return GetColumnValue(Of String)(Columns.RetencaoOE)
        End Get
        Set
            SetColumnValue(Columns.RetencaoOE, value)
        End Set
    End Property
  
    <XmlAttribute("NumeroSequencial")> _
    Public Property NumeroSequencial() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroSequencial)
        End Get
        Set
            SetColumnValue(Columns.NumeroSequencial, value)
        End Set
    End Property
  
    <XmlAttribute("CriadoEm")> _
    Public Property CriadoEm() As DateTime
        Get
            ' A null CriadoEm reads as the placeholder built by New DateTime(1900, 1, 1). A real
            ' stored value equal to it looks the same, so check CriadoEmHasValue rather than
            ' comparing against that date.
            Dim storedValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CriadoEm)
            If Not storedValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return storedValue.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.CriadoEm, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property CriadoEmHasValue As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CriadoEm) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        set
            ' True fills a null column with the same placeholder the getter already returns, so
            ' CriadoEm reads the same before and after. The difference is that the column is now
            ' non-null and will be saved as that date.
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CriadoEm)
            If Not value Then
                SetColumnValue(Columns.CriadoEm, Nothing)
            Else
                If value And (currentValue Is Nothing) Then
                    SetColumnValue(Columns.CriadoEm, New DateTime(1900, 1, 1))
                End If                      
            End If
        End Set
    End Property  
    <XmlAttribute("CriadoPor")> _
    Public Property CriadoPor() As String
        Get
            Return GetColumnValue(Of String)(Columns.CriadoPor)
        End Get
        Set
            SetColumnValue(Columns.CriadoPor, value)
        End Set
    End Property
  
    <XmlAttribute("AlteradoEm")> _
    Public Property AlteradoEm() As DateTime
        Get
            ' Uses the same placeholder mapping as CriadoEm; AlteradoEmHasValue separates a real
            ' null.
            Dim storedValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.AlteradoEm)
            If Not storedValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return storedValue.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.AlteradoEm, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property AlteradoEmHasValue As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.AlteradoEm) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        set
            ' Follows the same rules as CriadoEmHasValue: False writes null, and True fills in the
            ' placeholder only when the column is null.
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.AlteradoEm)
            If Not value Then
                SetColumnValue(Columns.AlteradoEm, Nothing)
            Else
                If value And (currentValue Is Nothing) Then
                    SetColumnValue(Columns.AlteradoEm, New DateTime(1900, 1, 1))
                End If                      
            End If
        End Set
    End Property  
    <XmlAttribute("AlteradoPor")> _
    Public Property AlteradoPor() As String
        Get
            Return GetColumnValue(Of String)(Columns.AlteradoPor)
        End Get
        Set
            SetColumnValue(Columns.AlteradoPor, value)
        End Set
    End Property
  
#End Region
    
#Region " Shared Query Methods "
    
    ''' <summary>
    ''' Builds a new record and saves it, writing every non-key column. Ano, Mes and both dates are
    ''' never null here because the parameters are not nullable. ID is not set; it comes from the
    ''' auto-increment.
    ''' </summary>
    Public Shared Sub Insert(
			ByVal varAno As Integer, 
			ByVal varMes As Integer, 
			ByVal varCodigoServico As String, 
			ByVal varNipc As String, 
			ByVal varNomeEntidade As String, 
			ByVal varReferenciaDUC As String, 
			ByVal varRetencaoOE As String, 
			ByVal varNumeroSequencial As String, 
			ByVal varCriadoEm As DateTime, 
			ByVal varCriadoPor As String, 
			ByVal varAlteradoEm As DateTime, 
			ByVal varAlteradoPor As String
	)
        ' The parameterless constructor marks the item new, so the Save below issues an insert.
        Dim item As New FicheiroADSE()
			
        item.Ano = varAno
			
        item.Mes = varMes
			
        item.CodigoServico = varCodigoServico
			
        item.Nipc = varNipc
			
        item.NomeEntidade = varNomeEntidade
			
        item.ReferenciaDUC = varReferenciaDUC
			
        item.RetencaoOE = varRetencaoOE
			
        item.NumeroSequencial = varNumeroSequencial
			
        item.CriadoEm = varCriadoEm
			
        item.CriadoPor = varCriadoPor
			
        item.AlteradoEm = varAlteradoEm
			
        item.AlteradoPor = varAlteradoPor
	    
		' The user name passed to Save comes from the current web request when one exists, and
		' from the thread's principal otherwise, as in a service or test run.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
      		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
  		End If
    End Sub
    
    Public Shared Sub Update(
			ByVal varId As Integer, 
			ByVal varAno As Integer, 
			ByVal varMes As Integer, 
			ByVal varCodigoServico As String, 
			ByVal varNipc As String, 
			ByVal varNomeEntidade As String, 
			ByVal varReferenciaDUC As String, 
			ByVal varRetencaoOE As String, 
			ByVal varNumeroSequencial As String, 
			ByVal varCriadoEm As DateTime, 
			ByVal varCriadoPor As String, 
			ByVal varAlteradoEm As DateTime, 
			ByVal varAlteradoPor As String
		)
        ' Nothing is read from the database first: the record is built entirely from the
        ' arguments. A caller who wants to keep a column unchanged must pass its current value.
        Dim item As New FicheiroADSE()
			
        ' varId selects the row to update and must be an existing ID.
        item.Id = varId
			
        item.Ano = varAno
			
        item.Mes = varMes
			
        item.CodigoServico = varCodigoServico
			
        item.Nipc = varNipc
			
        item.NomeEntidade = varNomeEntidade
			
        item.ReferenciaDUC = varReferenciaDUC
			
        item.RetencaoOE = varRetencaoOE
			
        item.NumeroSequencial = varNumeroSequencial
			
        item.CriadoEm = varCriadoEm
			
        item.CriadoPor = varCriadoPor
			
        item.AlteradoEm = varAlteradoEm
			
        item.AlteradoPor = varAlteradoPor
        ' Clearing IsNew after the assignments makes Save update the row with this ID instead of
        ' inserting a new one. Without it, the constructor's MarkNew would lead to an insert.
        item.IsNew = false
        
        ' Chooses the user name the same way as Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
      		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
  		End If
    End Sub
    
#End Region
    
#Region " Typed Columns "
    
    ''' <summary>
    ''' The typed column accessors return schema columns by position and rely on the Add order in
    ''' GetTableSchema. Each goes through Schema, so calling one triggers schema building when
    ''' needed.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property CodigoServicoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property NipcColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property NomeEntidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property ReferenciaDUCColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property RetencaoOEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property NumeroSequencialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property CriadoEmColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property CriadoPorColumn() As TableSchema.TableColumn
        Get
            ' Index 10 is CriadoPor, the eleventh column added in GetTableSchema.
            Return Schema.Columns(10)
        End Get
    End Property
    
    Public Shared ReadOnly Property AlteradoEmColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    Public Shared ReadOnly Property AlteradoPorColumn() As TableSchema.TableColumn
        Get
            ' Index 12 is AlteradoPor, the last column. A column added after it in GetTableSchema
            ' would need a new accessor with index 13.
            Return Schema.Columns(12)
        End Get
    End Property
    
#End Region
    
#Region " Columns Struct "
    ''' <summary>
    ''' Holds the exact database column names as shared strings. The properties above use them, and
    ''' they can also serve as column names for LoadByParam and queries.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' VB requires a Structure to declare at least one instance member, and every other member
        ''' here is Shared, so this field exists only to satisfy that rule.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' ID and NIPC are upper case in the database, unlike their member names; the other names
        ''' match exactly.
        ''' </summary>
        Public Shared Id As String = "ID"
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        Public Shared CodigoServico As String = "CodigoServico"
        Public Shared Nipc As String = "NIPC"
        Public Shared NomeEntidade As String = "NomeEntidade"
        Public Shared ReferenciaDUC As String = "ReferenciaDUC"
        Public Shared RetencaoOE As String = "RetencaoOE"
        Public Shared NumeroSequencial As String = "NumeroSequencial"
        Public Shared CriadoEm As String = "CriadoEm"
        Public Shared CriadoPor As String = "CriadoPor"
        Public Shared AlteradoEm As String = "AlteradoEm"
        Public Shared AlteradoPor As String = "AlteradoPor"
    End Structure
#End Region
	
End Class
#End Region
End Namespace
