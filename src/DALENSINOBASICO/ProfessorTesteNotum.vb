' Maps the P_ProfessorTesteNota table onto a SubSonic active record, plus a list type of those
' records. The record class builds its column schema once, on first use, and registers it with the
' SubSonicProviderEnsinoBasico provider; the constructors, the Schema property and CreateQuery all
' reach it through SetSQLProps. Property accessors read and write row values through the
' column-name strings in the nested Columns structure. The *Column properties return schema
' columns by their position. The collection's Filter prunes loaded records in memory against the
' list's where clauses, and the shared Insert and Update build a record from arguments and save it
' under the current user's name.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' a strongly-typed collection of ProfessorTesteNotum objects
''' </summary>
<Serializable()> _
Public Class ProfessorTesteNotumCollection
    Inherits ActiveList(Of ProfessorTesteNotum, ProfessorTesteNotumCollection)
Public Sub New()
End Sub
    ''' <summary>
    ''' Keeps only records whose property equals the value of every Equals clause in wheres, removes
    ''' the rest from this same list and returns it, so the caller's collection is changed in place.
    ''' For example, with one clause Nota = "10", a record whose Nota is "8" is removed and one
    ''' whose Nota is "10" stays.
    ''' </summary>
    Public Function Filter() as ProfessorTesteNotumCollection

        ' Walks backward so that removing item i does not shift the indexes still to be visited.
        for i as Integer = Me.Count - 1 To 0 Step - 1
            Dim item As ProfessorTesteNotum = Me(i)

            For Each w As Where in wheres
                Dim match As Boolean = False
                ' The where's column name must match a public property name of the record, ignoring
                ' case, as reflection looks it up.
                Dim p as PropertyInfo = item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                ' Only readable properties take part; for a write-only property match stays False,
                ' so that clause cannot remove the record.
                if p.CanRead Then		
                    Dim val As Object = p.GetValue(item, Nothing)
                    ' Only Comparison.Equals is acted on, so a clause with any other comparison
                    ' leaves match False and never removes a record. Object.Equals also needs the
                    ' same runtime type, so a boxed Integer 5 does not equal a Long 5 and the
                    ' record would be removed.
                    Select Case w.Comparison
                        Case Comparison.Equals
                          If Object.Equals(val, w.ParameterValue) = False Then
                            match = True
                          End If
                    End Select
                End If

                ' Once one clause removes the record, the remaining clauses are skipped, since the
                ' record is already gone.
                if(match) then
                   Me.Remove(item)
                   Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class
''' <summary>
''' This is an ActiveRecord class which wraps the P_ProfessorTesteNota table.
''' </summary>
<Serializable()> _
Public Class ProfessorTesteNotum
    Inherits ActiveRecord(Of ProfessorTesteNotum)
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' SetSQLProps runs first so the table schema is in place before the base class applies
    ''' defaults and marks the record new.
    ''' </summary>
    Public Sub New()
      SetSQLProps()
      InitSetDefaults()
      MarkNew()
    End Sub
    
    ''' <summary>
    ''' When useDatabaseDefaults is True, the base ForceDefaults is applied instead of SetDefaults.
    ''' When it is False, no defaults are set before the record is marked new.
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
    ''' Loads an existing row by primary-key value; the defaults set first are overwritten by
    ''' whatever the load finds.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByKey(keyID)
    End Sub
    	
    ''' <summary>
    ''' Loads the row where the named column equals the given value, through the base LoadByParam.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Every constructor calls this first. It only delegates to GetTableSchema, which does nothing
    ''' once the schema is built.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
                  GetTableSchema()
    End Sub
    
#End Region
	
#Region "Schema Accessor"
            ''' <summary>
            ''' Builds the schema lazily when BaseSchema is not yet set, so shared members such as
            ''' the *Column properties and CreateQuery work before any record has been created.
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
        ' The IsSchemaInitialized guard means the build and the provider registration run only
        ' while the schema is uninitialized; once it is initialized, later calls do no work.
        If (Not IsSchemaInitialized) Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("P_ProfessorTesteNota", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
			schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            				
            ' Columns are added in table order, and the *Column properties rely on that order by
            ' fetching indexes 0 through 7. Inserting or reordering an Add here shifts what those
            ' properties return.
            Dim colvarPkProfessorTesteNota As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarPkProfessorTesteNota.ColumnName = "PK_ProfessorTesteNota"
			colvarPkProfessorTesteNota.DataType = DbType.Int32
			colvarPkProfessorTesteNota.MaxLength = 0
			' Marked as an auto-increment primary key, so the database supplies its value on
			' insert.
			colvarPkProfessorTesteNota.AutoIncrement = true
			colvarPkProfessorTesteNota.IsNullable = false
			colvarPkProfessorTesteNota.IsPrimaryKey = true
			colvarPkProfessorTesteNota.IsForeignKey = false
			colvarPkProfessorTesteNota.IsReadOnly = false
			
            schema.Columns.Add(colvarPkProfessorTesteNota)
            
            Dim colvarFkProfessorTeste As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFkProfessorTeste.ColumnName = "FK_ProfessorTeste"
			colvarFkProfessorTeste.DataType = DbType.Int32
			colvarFkProfessorTeste.MaxLength = 0
			colvarFkProfessorTeste.AutoIncrement = false
			' Both foreign-key columns are nullable and have IsForeignKey set to false, so the
			' schema records no relation to other tables.
			colvarFkProfessorTeste.IsNullable = true
			colvarFkProfessorTeste.IsPrimaryKey = false
			colvarFkProfessorTeste.IsForeignKey = false
			colvarFkProfessorTeste.IsReadOnly = false
			
            schema.Columns.Add(colvarFkProfessorTeste)
            
            Dim colvarFkAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFkAluno.ColumnName = "FK_Aluno"
			colvarFkAluno.DataType = DbType.Int32
			colvarFkAluno.MaxLength = 0
			colvarFkAluno.AutoIncrement = false
			colvarFkAluno.IsNullable = true
			colvarFkAluno.IsPrimaryKey = false
			colvarFkAluno.IsForeignKey = false
			colvarFkAluno.IsReadOnly = false
			
            schema.Columns.Add(colvarFkAluno)
            
            Dim colvarNota As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNota.ColumnName = "Nota"
			' Nota is stored as an ANSI string of at most 50 characters, not as a number.
			colvarNota.DataType = DbType.AnsiString
			colvarNota.MaxLength = 50
			colvarNota.AutoIncrement = false
			colvarNota.IsNullable = true
			colvarNota.IsPrimaryKey = false
			colvarNota.IsForeignKey = false
			colvarNota.IsReadOnly = false
			
            schema.Columns.Add(colvarNota)
            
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
            
            BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_ProfessorTesteNota",schema)
        End If
    End Sub
    
#End Region
    
#Region "Query Accessor"
    ''' <summary>
    ''' Returns a SubSonic Query bound to this table's schema, building the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region
    
#Region "Props"
          
    <XmlAttribute("Pk_ProfessorTesteNota")> _
    Public Property Pk_ProfessorTesteNota() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorTesteNota)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ProfessorTesteNota, value)
        End Set
    End Property
	  
    <XmlAttribute("Fk_ProfessorTeste")> _
    Public Property Fk_ProfessorTeste() As Integer
        Get
            ' A NULL column comes back as Nothing, which for Integer is 0, so a stored 0 and a
            ' NULL look the same here; Fk_ProfessorTesteHasValue tells them apart.
            Return If(Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorTeste).HasValue ,Nothing,GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorTeste).Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ProfessorTeste, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_ProfessorTesteHasValue() As Boolean 
        Get
			  Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorTeste).HasValue 
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes NULL. Setting True writes 0 only when the column is NULL and
            ' leaves an existing value alone; for example, setting True on a stored 7 keeps 7.
            Dim isValueNull As Boolean = Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorTeste).HasValue
		    If Not value Then
			    SetColumnValue(Columns.Fk_ProfessorTeste, Nothing)
            Else If value And isValueNull Then 
                SetColumnValue(Columns.Fk_ProfessorTeste, 0)
            End If
        End Set
     End Property  
      
    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno() As Integer
        Get
            ' Uses the same NULL-to-0 mapping as Fk_ProfessorTeste; check Fk_AlunoHasValue to tell
            ' a NULL from 0.
            Return If(Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno).HasValue ,Nothing,GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno).Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_AlunoHasValue() As Boolean 
        Get
			  Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno).HasValue 
        End Get
        Set(ByVal value As Boolean)
            ' Follows the same rule as the Fk_ProfessorTeste flag: False clears the column to
            ' NULL, and True fills in 0 only when it is NULL.
            Dim isValueNull As Boolean = Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno).HasValue
		    If Not value Then
			    SetColumnValue(Columns.Fk_Aluno, Nothing)
            Else If value And isValueNull Then 
                SetColumnValue(Columns.Fk_Aluno, 0)
            End If
        End Set
     End Property  
      
    <XmlAttribute("Nota")> _
    Public Property Nota() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nota)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nota, value)
        End Set
    End Property
	  
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A NULL date reads as 1 January 1900 instead of failing, so callers see that date for
            ' missing values; CreatedOnHasValue tells a real NULL apart.
            Return If(Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue ,New DateTime(1900, 1, 1),GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).Value)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean 
        Get
			  Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue 
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a NULL stores 1 January 1900, the same value the getter reports for
            ' NULL; setting False stores NULL.
            Dim isValueNull As Boolean = Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
		    If Not value Then
			    SetColumnValue(Columns.CreatedOn, Nothing)
            Else If value And isValueNull Then 
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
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
            ' Reads NULL as 1 January 1900, like CreatedOn; use ModifiedOnHasValue to detect a
            ' real NULL.
            Return If(Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue ,New DateTime(1900, 1, 1),GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).Value)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean 
        Get
			  Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue 
        End Get
        Set(ByVal value As Boolean)
            ' Follows the same rule as CreatedOnHasValue, applied to ModifiedOn.
            Dim isValueNull As Boolean = Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
		    If Not value Then
			    SetColumnValue(Columns.ModifiedOn, Nothing)
            Else If value And isValueNull Then 
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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
	
#End Region
	
#Region "Methods"
#Region "Shared Methods"
      
     ''' <summary>
     ''' Builds a new record from the arguments and saves it as an insert. The foreign-key and date
     ''' parameters are plain Integer and DateTime, so every column gets a value and this path
     ''' cannot store NULL in them.
     ''' </summary>
     Public Shared Sub Insert(varFk_ProfessorTeste As Integer,varFk_Aluno As Integer,varNota As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
	    Dim item As New ProfessorTesteNotum()
		
        item.Fk_ProfessorTeste = varFk_ProfessorTeste
        
        item.Fk_Aluno = varFk_Aluno
        
        item.Nota = varNota
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
	    ' The name passed to Save comes from the web request's user when a request is active,
	    ' otherwise from the current thread's principal.
	    If(System.Web.HttpContext.Current isnot nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
     ''' <summary>
     ''' Writes every column of the row whose key is varPk_ProfessorTesteNota. Nothing is loaded
     ''' first, so the Created fields are overwritten with whatever the caller passes.
     ''' </summary>
     Public Shared Sub Update(varPk_ProfessorTesteNota As Integer,varFk_ProfessorTeste As Integer,varFk_Aluno As Integer,varNota As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
	    Dim item As New ProfessorTesteNotum()
		
        item.Pk_ProfessorTesteNota = varPk_ProfessorTesteNota
        
        item.Fk_ProfessorTeste = varFk_ProfessorTeste
        
        item.Fk_Aluno = varFk_Aluno
        
        item.Nota = varNota
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
	    ' Clearing IsNew makes Save update the existing row by its key instead of inserting a new
	    ' one.
	    item.IsNew = False
	    If(System.Web.HttpContext.Current isnot nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Index 0 is the first column added in GetTableSchema; each accessor in this region depends on
    ''' that order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ProfessorTesteNotaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_ProfessorTesteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property NotaColumn() As TableSchema.TableColumn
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
    
    
#End Region	
''' <summary>
''' Holds the column names as spelled in the table schema. The property accessors pass these strings
''' to GetColumnValue and SetColumnValue, so they must match the names given in GetTableSchema.
''' </summary>
Public Structure Columns
        Public x As Integer
        Public Shared Pk_ProfessorTesteNota As String = "PK_ProfessorTesteNota"
        Public Shared Fk_ProfessorTeste As String = "FK_ProfessorTeste"
        Public Shared Fk_Aluno As String = "FK_Aluno"
        Public Shared Nota As String = "Nota"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
End Class
End Namespace
