' Maps the D_Habilitacoes2CicloNotas table (schema dbo, provider SubSonicProviderIdentificacao)
' onto an ActiveRecord type and a typed ActiveList collection. The table schema is built once,
' lazily, by GetTableSchema, kept in BaseSchema and registered with the provider. Every
' constructor, the Schema property and CreateQuery route through it, so the schema exists before
' any load, query or column lookup. Properties read and write values by the names in Columns,
' turning nulls into 0, False or 1 January 1900, while paired HasValue properties expose and set
' the null state. Insert and Update build a fresh record from arguments and save it under the
' current web or thread user name.
Imports System
Imports System.IO.IsolatedStorage
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.TORMERIO
' Strongly-typed collection for the Habilitacoes2CicloNota class.
<Serializable()> _
Public Class Habilitacoes2CicloNotaCollection
    Inherits ActiveList(Of Habilitacoes2CicloNota, Habilitacoes2CicloNotaCollection)

    ''' <summary>
    ''' Removes, in place, every item whose property fails an Equals condition in the inherited
    ''' wheres list, and returns this same collection rather than a copy. Only Comparison.Equals can
    ''' drop an item; conditions with any other comparison are read but never cause a removal.
    ''' </summary>
    Public Function Filter() As Habilitacoes2CicloNotaCollection
        ' Walks indices from the end so that removing the current item never shifts an item that
        ' has yet to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Habilitacoes2CicloNota = Me(i)
            For Each wh As Where In wheres
                Dim remove As Boolean = False
                ' The where's column name must match a public property name apart from case,
                ' because GetProperty is called with BindingFlags.IgnoreCase.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim value As Object = pi.GetValue(item, Nothing)
                    Select Case wh.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares types as well as values, so an Integer
                            ' property holding 5 does not equal a Long 5. Properties over nullable
                            ' columns return their substitute, so a condition of 0 on
                            ' Fk_Disciplina also keeps rows whose column is null.
                            If Not Object.Equals(value, wh.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Once the item is removed it needs no further checks, so the remaining
                    ' conditions are skipped for it.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class

''' <summary>
''' This is an ActiveRecord class which wraps the D_Habilitacoes2CicloNotas table.
''' </summary>
<Serializable()> _
Public Class Habilitacoes2CicloNota
    Inherits ActiveRecord(Of Habilitacoes2CicloNota)
    #Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' New record: builds the schema if needed, applies column defaults through SetDefaults and
    ''' marks the instance new, so a later Save inserts it.
    ''' </summary>
    Public Sub New()
      SetSQLProps
      InitSetDefaults
      MarkNew
    End Sub
    
    ''' <summary>
    ''' Skips SetDefaults. With True the defaults come from ForceDefaults; with False no defaults
    ''' are applied at all. The instance is still marked new.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
      SetSQLProps
      if useDatabaseDefaults
        ForceDefaults
      End If
      MarkNew
    End Sub
    
	Private Sub InitSetDefaults()
		SetDefaults
	End Sub
	
    ''' <summary>
    ''' Loads an existing row by primary key after the defaults are applied. MarkNew is not called
    ''' on this path.
    ''' </summary>
    Public Sub New(keyID As Object)
      SetSQLProps
      InitSetDefaults
      LoadByKey(keyID)
    End Sub
    
     ''' <summary>
     ''' Loads the row matched by a single column name and value, for example Columns.Fk_Disciplina
     ''' and 12. As in every constructor, the schema is built first.
     ''' </summary>
     Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps 
		InitSetDefaults
        LoadByParam(columnName,columnValue)
    End Sub
    #End Region
    
    #Region "Schema and Query Accessor"
	
    ''' <summary>
    ''' Single entry point to schema construction, called at the start of every constructor and by
    ''' the Schema getter.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
          GetTableSchema()
    End Sub
    
    ''' <summary>
    ''' Builds the schema on first access from shared code, such as CreateQuery or the typed column
    ''' properties, where no constructor may have run yet.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing
                SetSQLProps
            End If
            Return BaseSchema
        End Get
    End Property
	''' <summary>
	''' The body runs only while IsSchemaInitialized is false, so repeated constructor calls neither
	''' rebuild nor re-register the schema. The order of the Columns.Add calls fixes the indices
	''' used by the typed column properties at the end of the class. Inserting or reordering a
	''' column here shifts all of them.
	''' </summary>
	Private Shared Sub GetTableSchema()           
        If Not IsSchemaInitialized
            'Schema declaration
            Dim schema As New TableSchema.Table("D_Habilitacoes2CicloNotas", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarPkHabilitacoes2CicloNotas As New TableSchema.TableColumn(schema)
            colvarPkHabilitacoes2CicloNotas.ColumnName = "PK_Habilitacoes2CicloNotas"
            colvarPkHabilitacoes2CicloNotas.DataType = DbType.Int32
            colvarPkHabilitacoes2CicloNotas.MaxLength = 0
            ' The key is generated by the database. It is the only column with IsNullable False;
            ' every other column accepts null.
            colvarPkHabilitacoes2CicloNotas.AutoIncrement = True
            colvarPkHabilitacoes2CicloNotas.IsNullable = False
            colvarPkHabilitacoes2CicloNotas.IsPrimaryKey = True
            colvarPkHabilitacoes2CicloNotas.IsForeignKey = False
            colvarPkHabilitacoes2CicloNotas.IsReadOnly = False
            
            schema.Columns.Add(colvarPkHabilitacoes2CicloNotas)
            
            Dim colvarFkHabilitacoes2Ciclo As New TableSchema.TableColumn(schema)
            colvarFkHabilitacoes2Ciclo.ColumnName = "FK_Habilitacoes2Ciclo"
            colvarFkHabilitacoes2Ciclo.DataType = DbType.Int32
            colvarFkHabilitacoes2Ciclo.MaxLength = 0
            colvarFkHabilitacoes2Ciclo.AutoIncrement = False
            colvarFkHabilitacoes2Ciclo.IsNullable = True
            colvarFkHabilitacoes2Ciclo.IsPrimaryKey = False
            ' Both FK_ columns are flagged IsForeignKey False, so the schema carries no relation
            ' metadata for them and they are plain nullable Int32 columns.
            colvarFkHabilitacoes2Ciclo.IsForeignKey = False
            colvarFkHabilitacoes2Ciclo.IsReadOnly = False
            
            schema.Columns.Add(colvarFkHabilitacoes2Ciclo)
            
            Dim colvarFkDisciplina As New TableSchema.TableColumn(schema)
            colvarFkDisciplina.ColumnName = "FK_Disciplina"
            colvarFkDisciplina.DataType = DbType.Int32
            colvarFkDisciplina.MaxLength = 0
            colvarFkDisciplina.AutoIncrement = False
            colvarFkDisciplina.IsNullable = True
            colvarFkDisciplina.IsPrimaryKey = False
            colvarFkDisciplina.IsForeignKey = False
            colvarFkDisciplina.IsReadOnly = False
            
            schema.Columns.Add(colvarFkDisciplina)
            
            Dim colvarNomeDisciplina As New TableSchema.TableColumn(schema)
            colvarNomeDisciplina.ColumnName = "NomeDisciplina"
            ' AnsiString maps to non-Unicode text. MaxLength is 255 here and 50 on the other text
            ' columns.
            colvarNomeDisciplina.DataType = DbType.AnsiString
            colvarNomeDisciplina.MaxLength = 255
            colvarNomeDisciplina.AutoIncrement = False
            colvarNomeDisciplina.IsNullable = True
            colvarNomeDisciplina.IsPrimaryKey = False
            colvarNomeDisciplina.IsForeignKey = False
            colvarNomeDisciplina.IsReadOnly = False
            
            schema.Columns.Add(colvarNomeDisciplina)
            
            Dim colvarNota5Ano As New TableSchema.TableColumn(schema)
            colvarNota5Ano.ColumnName = "Nota5Ano"
            colvarNota5Ano.DataType = DbType.AnsiString
            colvarNota5Ano.MaxLength = 50
            colvarNota5Ano.AutoIncrement = False
            colvarNota5Ano.IsNullable = True
            colvarNota5Ano.IsPrimaryKey = False
            colvarNota5Ano.IsForeignKey = False
            colvarNota5Ano.IsReadOnly = False
            
            schema.Columns.Add(colvarNota5Ano)
            
            Dim colvarNota6Ano As New TableSchema.TableColumn(schema)
            colvarNota6Ano.ColumnName = "Nota6Ano"
            colvarNota6Ano.DataType = DbType.AnsiString
            colvarNota6Ano.MaxLength = 50
            colvarNota6Ano.AutoIncrement = False
            colvarNota6Ano.IsNullable = True
            colvarNota6Ano.IsPrimaryKey = False
            colvarNota6Ano.IsForeignKey = False
            colvarNota6Ano.IsReadOnly = False
            
            schema.Columns.Add(colvarNota6Ano)
            
            Dim colvarNotaExame As New TableSchema.TableColumn(schema)
            colvarNotaExame.ColumnName = "NotaExame"
            colvarNotaExame.DataType = DbType.AnsiString
            colvarNotaExame.MaxLength = 50
            colvarNotaExame.AutoIncrement = False
            colvarNotaExame.IsNullable = True
            colvarNotaExame.IsPrimaryKey = False
            colvarNotaExame.IsForeignKey = False
            colvarNotaExame.IsReadOnly = False
            
            schema.Columns.Add(colvarNotaExame)
            
            Dim colvarRegistoManual As New TableSchema.TableColumn(schema)
            colvarRegistoManual.ColumnName = "RegistoManual"
            colvarRegistoManual.DataType = DbType.Boolean
            colvarRegistoManual.MaxLength = 0
            colvarRegistoManual.AutoIncrement = False
            colvarRegistoManual.IsNullable = True
            colvarRegistoManual.IsPrimaryKey = False
            colvarRegistoManual.IsForeignKey = False
            colvarRegistoManual.IsReadOnly = False
            
            schema.Columns.Add(colvarRegistoManual)
            
            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            
            schema.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            
            schema.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            
            schema.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            
            schema.Columns.Add(colvarModifiedBy)
            
            Dim colvarOrdem As New TableSchema.TableColumn(schema)
            colvarOrdem.ColumnName = "Ordem"
            colvarOrdem.DataType = DbType.Int32
            colvarOrdem.MaxLength = 0
            colvarOrdem.AutoIncrement = False
            colvarOrdem.IsNullable = True
            colvarOrdem.IsPrimaryKey = False
            colvarOrdem.IsForeignKey = False
            colvarOrdem.IsReadOnly = False
            
            schema.Columns.Add(colvarOrdem)
            
            ' BaseSchema is assigned before registration, so from now on Schema returns this
            ' instance and the guard above skips the rebuild.
            BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_Habilitacoes2CicloNotas",schema)
        End If
    End Sub
    #End Region
    
    #Region "Query Accessor"
	''' <summary>
	''' Reading Schema here ensures the table is built and registered before the Query is created.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
	#End Region
	
    #Region "Columns Struct"
    Public Structure Columns
        
        ''' <summary>
        ''' Visual Basic requires a Structure to declare at least one instance member variable. x
        ''' meets that rule, and the column names are the Shared fields below.
        ''' </summary>
        Dim x as integer
        
        ''' <summary>
        ''' Each name must equal the ColumnName given in GetTableSchema, because every property
        ''' passes these fields to GetColumnValue and SetColumnValue.
        ''' </summary>
        Public Shared Pk_Habilitacoes2CicloNotas As String = "PK_Habilitacoes2CicloNotas"
 Public Shared Fk_Habilitacoes2Ciclo As String = "FK_Habilitacoes2Ciclo"
 Public Shared Fk_Disciplina As String = "FK_Disciplina"
 Public Shared NomeDisciplina As String = "NomeDisciplina"
 Public Shared Nota5Ano As String = "Nota5Ano"
 Public Shared Nota6Ano As String = "Nota6Ano"
 Public Shared NotaExame As String = "NotaExame"
 Public Shared RegistoManual As String = "RegistoManual"
 Public Shared CreatedOn As String = "CreatedOn"
 Public Shared CreatedBy As String = "CreatedBy"
 Public Shared ModifiedOn As String = "ModifiedOn"
 Public Shared ModifiedBy As String = "ModifiedBy"
 Public Shared Ordem As String = "Ordem"

    End Structure
    #End Region
#Region "Properties"
    
		
	''' <summary>
	''' Read as a plain Integer, since the key column is declared not nullable.
	''' </summary>
	<XmlAttribute("Pk_Habilitacoes2CicloNotas")> _
	Public Property Pk_Habilitacoes2CicloNotas() As Int32
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_Habilitacoes2CicloNotas)
		End Get
		Set
			SetColumnValue(Columns.Pk_Habilitacoes2CicloNotas, value)
		End Set
	End Property
    
		
	<XmlAttribute("Fk_Habilitacoes2Ciclo")> _
	Public Property Fk_Habilitacoes2Ciclo() As Integer
		Get
		' A null column reads as 0, so 0 and null look the same here;
		' Fk_Habilitacoes2CicloHasValue tells them apart.
		Return If(GetColumnValue(Of Nullable(Of Int32))( Columns.Fk_Habilitacoes2Ciclo), 0)
		End Get
		Set
			SetColumnValue(Columns.Fk_Habilitacoes2Ciclo, Value)
		End Set
	End Property
	
	''' <summary>
	''' Exposes the null state of FK_Habilitacoes2Ciclo and is left out of XML serialization.
	''' Setting False stores null. Setting True stores 0 only when the column is null; a stored 7
	''' stays 7.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_Habilitacoes2CicloHasValue() As Boolean
		Get
		Return Not GetColumnValue(Of Nullable(Of Int32))( Columns.Fk_Habilitacoes2Ciclo ) Is Nothing
		End Get
		Set
			If Not Value Then
				SetColumnValue(Columns.Fk_Habilitacoes2Ciclo, Nothing)
			ElseIf Value And GetColumnValue(Of Nullable(Of Int32))( Columns.Fk_Habilitacoes2Ciclo ) Is Nothing Then
				SetColumnValue(Columns.Fk_Habilitacoes2Ciclo, 0)
			End If
		End Set
	End Property
	
		
	<XmlAttribute("Fk_Disciplina")> _
	Public Property Fk_Disciplina() As Integer
		Get
		' Uses the same null-to-0 reading as Fk_Habilitacoes2Ciclo and is paired with
		' Fk_DisciplinaHasValue below.
		Return If(GetColumnValue(Of Nullable(Of Int32))( Columns.Fk_Disciplina), 0)
		End Get
		Set
			SetColumnValue(Columns.Fk_Disciplina, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property Fk_DisciplinaHasValue() As Boolean
		Get
		Return Not GetColumnValue(Of Nullable(Of Int32))( Columns.Fk_Disciplina ) Is Nothing
		End Get
		Set
			If Not Value Then
				SetColumnValue(Columns.Fk_Disciplina, Nothing)
			ElseIf Value And GetColumnValue(Of Nullable(Of Int32))( Columns.Fk_Disciplina ) Is Nothing Then
				SetColumnValue(Columns.Fk_Disciplina, 0)
			End If
		End Set
	End Property
	
		
	<XmlAttribute("NomeDisciplina")> _
	Public Property NomeDisciplina() As String
		Get
			Return GetColumnValue(Of String)(Columns.NomeDisciplina)
		End Get
		Set
			SetColumnValue(Columns.NomeDisciplina, value)
		End Set
	End Property
    
		
	<XmlAttribute("Nota5Ano")> _
	Public Property Nota5Ano() As String
		Get
			Return GetColumnValue(Of String)(Columns.Nota5Ano)
		End Get
		Set
			SetColumnValue(Columns.Nota5Ano, value)
		End Set
	End Property
    
		
	<XmlAttribute("Nota6Ano")> _
	Public Property Nota6Ano() As String
		Get
			Return GetColumnValue(Of String)(Columns.Nota6Ano)
		End Get
		Set
			SetColumnValue(Columns.Nota6Ano, value)
		End Set
	End Property
    
		
	<XmlAttribute("NotaExame")> _
	Public Property NotaExame() As String
		Get
			Return GetColumnValue(Of String)(Columns.NotaExame)
		End Get
		Set
			SetColumnValue(Columns.NotaExame, value)
		End Set
	End Property
    
		
	<XmlAttribute("RegistoManual")> _
	Public Property RegistoManual() As Boolean
		Get
		' Null reads as False; RegistoManualHasValue tells a null apart from a stored False.
		Return If(GetColumnValue(Of Nullable(Of Boolean))( Columns.RegistoManual), False)
		End Get
		Set
			SetColumnValue(Columns.RegistoManual, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property RegistoManualHasValue() As Boolean
		Get
		Return Not GetColumnValue(Of Nullable(Of Boolean))( Columns.RegistoManual ) Is Nothing
		End Get
		Set
			If Not Value Then
				SetColumnValue(Columns.RegistoManual, Nothing)
			ElseIf Value And GetColumnValue(Of Nullable(Of Boolean))( Columns.RegistoManual ) Is Nothing Then
				SetColumnValue(Columns.RegistoManual, False)
			End If
		End Set
	End Property
	
		
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As DateTime
		Get
		' Null reads as 1 January 1900. Setting CreatedOnHasValue to True on a null column stores
		' that same date, so the substitute can end up saved as a real value.
		Return If(GetColumnValue(Of Nullable(Of DateTime))( Columns.CreatedOn), new DateTime(1900,1,1))
		End Get
		Set
			SetColumnValue(Columns.CreatedOn, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
		Get
		Return Not GetColumnValue(Of Nullable(Of DateTime))( Columns.CreatedOn ) Is Nothing
		End Get
		Set
			If Not Value Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			ElseIf Value And GetColumnValue(Of Nullable(Of DateTime))( Columns.CreatedOn ) Is Nothing Then
				SetColumnValue(Columns.CreatedOn, new DateTime(1900,1,1))
			End If
		End Set
	End Property
	
		
	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property
    
		
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn() As DateTime
		Get
		' Follows the same 1900-01-01 substitution as CreatedOn, paired with ModifiedOnHasValue.
		Return If(GetColumnValue(Of Nullable(Of DateTime))( Columns.ModifiedOn), new DateTime(1900,1,1))
		End Get
		Set
			SetColumnValue(Columns.ModifiedOn, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
		Get
		Return Not GetColumnValue(Of Nullable(Of DateTime))( Columns.ModifiedOn ) Is Nothing
		End Get
		Set
			If Not Value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			ElseIf Value And GetColumnValue(Of Nullable(Of DateTime))( Columns.ModifiedOn ) Is Nothing Then
				SetColumnValue(Columns.ModifiedOn, new DateTime(1900,1,1))
			End If
		End Set
	End Property
	
		
	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set
			SetColumnValue(Columns.ModifiedBy, value)
		End Set
	End Property
    
		
	<XmlAttribute("Ordem")> _
	Public Property Ordem() As Integer
		Get
		' Null reads as 0, so an unset order and order 0 read alike unless OrdemHasValue is
		' checked.
		Return If(GetColumnValue(Of Nullable(Of Int32))( Columns.Ordem), 0)
		End Get
		Set
			SetColumnValue(Columns.Ordem, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property OrdemHasValue() As Boolean
		Get
		Return Not GetColumnValue(Of Nullable(Of Int32))( Columns.Ordem ) Is Nothing
		End Get
		Set
			If Not Value Then
				SetColumnValue(Columns.Ordem, Nothing)
			ElseIf Value And GetColumnValue(Of Nullable(Of Int32))( Columns.Ordem ) Is Nothing Then
				SetColumnValue(Columns.Ordem, 0)
			End If
		End Set
	End Property
	
	#End Region
   
    #Region "Utility Methods"
    
    
    
	''' <summary>
	''' Creates and saves a new row from the arguments. The value-type parameters are not nullable,
	''' so every Integer, Boolean and DateTime column receives a value. Only the String columns can
	''' be stored as null, by passing Nothing. The constructor applies SetDefaults first, and each
	''' assignment then overwrites its column.
	''' </summary>
	Public Shared Sub Insert(varFk_Habilitacoes2Ciclo As Integer,varFk_Disciplina As Integer,varNomeDisciplina As String,varNota5Ano As String,varNota6Ano As String,varNotaExame As String,varRegistoManual As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varOrdem As Integer)
		Dim item As New Habilitacoes2CicloNota()
		
		item.Fk_Habilitacoes2Ciclo = varFk_Habilitacoes2Ciclo
		
		item.Fk_Disciplina = varFk_Disciplina
		
		item.NomeDisciplina = varNomeDisciplina
		
		item.Nota5Ano = varNota5Ano
		
		item.Nota6Ano = varNota6Ano
		
		item.NotaExame = varNotaExame
		
		item.RegistoManual = varRegistoManual
		
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
		item.Ordem = varOrdem
		
        ' Inside a web request the save is attributed to the request user. Otherwise it is
        ' attributed to the name of the current thread principal.
        if System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
       End If
	End Sub
	
	
	''' <summary>
	''' Writes the row with key varPk_Habilitacoes2CicloNotas without reading it first. Every column
	''' is assigned from the arguments, so callers must pass all current values, CreatedOn and
	''' CreatedBy included, to keep them.
	''' </summary>
	Public Shared Sub Update(varPk_Habilitacoes2CicloNotas As Int32,varFk_Habilitacoes2Ciclo As Integer,varFk_Disciplina As Integer,varNomeDisciplina As String,varNota5Ano As String,varNota6Ano As String,varNotaExame As String,varRegistoManual As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varOrdem As Integer)
		Dim item As New Habilitacoes2CicloNota()
		
		item.Pk_Habilitacoes2CicloNotas = varPk_Habilitacoes2CicloNotas
		
		item.Fk_Habilitacoes2Ciclo = varFk_Habilitacoes2Ciclo
		
		item.Fk_Disciplina = varFk_Disciplina
		
		item.NomeDisciplina = varNomeDisciplina
		
		item.Nota5Ano = varNota5Ano
		
		item.Nota6Ano = varNota6Ano
		
		item.NotaExame = varNotaExame
		
		item.RegistoManual = varRegistoManual
		
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
		item.Ordem = varOrdem
		
	' Clearing IsNew makes Save update the existing row matched by the assigned key instead of
	' inserting a new one.
	item.IsNew = False
        if System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
       End If
	End Sub
	
    #End Region
    
    #Region "Typed Columns"
    
    
    	
	Public Shared ReadOnly Property Pk_Habilitacoes2CicloNotasColumn() As TableSchema.TableColumn
		Get
			' Column 0 is the first column added in GetTableSchema. Each typed column property
			' below relies on this positional order rather than on names.
			Return Schema.Columns(0)
		End Get
	End Property
    
    	
	Public Shared ReadOnly Property Fk_Habilitacoes2CicloColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
    
    	
	Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
    
    	
	Public Shared ReadOnly Property NomeDisciplinaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
    
    	
	Public Shared ReadOnly Property Nota5AnoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
    
    	
	Public Shared ReadOnly Property Nota6AnoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
    
    	
	Public Shared ReadOnly Property NotaExameColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
    
    	
	Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
		Get
			' Index 7 is RegistoManual, the eighth column added: after the key, the two FK
			' columns, NomeDisciplina, Nota5Ano, Nota6Ano and NotaExame.
			Return Schema.Columns(7)
		End Get
	End Property
    
    	
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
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
			Return Schema.Columns(10)
		End Get
	End Property
    
    	
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(11)
		End Get
	End Property
    
    	
	Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
		Get
			' Index 12 is Ordem, the last of the 13 columns, which are indexed 0 to 12.
			Return Schema.Columns(12)
		End Get
	End Property
    
    #End Region
    
    
	
End Class
End Namespace
