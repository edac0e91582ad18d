' Maps rows of the M_ConfirmacoesBlocosReuniaoEncarregadoEducacao table onto a SubSonic
' ActiveRecord, and provides a list type that can narrow an already loaded set in memory. The
' record class builds its nine-column table schema once, on the first constructor call or the
' first read of Schema, and registers it with the SubSonicProviderEnsinoBasico provider. Every
' typed property reads or writes through that schema by the column-name strings held in the
' Columns structure. The shared Insert and Update methods build a record from plain arguments and
' save it under the current user's name, so callers such as an ObjectDataSource need no record
' instance of their own.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the ConfirmacoesBlocosReuniaoEncarregadoEducacao class.
	''' </summary>
  <Serializable> _
	Public Class ConfirmacoesBlocosReuniaoEncarregadoEducacaoCollection
		Inherits ActiveList(Of ConfirmacoesBlocosReuniaoEncarregadoEducacao, ConfirmacoesBlocosReuniaoEncarregadoEducacaoCollection)
		Public Sub New()
		End Sub

		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>ConfirmacoesBlocosReuniaoEncarregadoEducacaoCollection</returns>
		Public Function Filter() As ConfirmacoesBlocosReuniaoEncarregadoEducacaoCollection

			' Walks the list from the end towards the start, so removing the current item does not
			' shift the items still to be visited and none are skipped.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As ConfirmacoesBlocosReuniaoEncarregadoEducacao = Me(i)

				For Each col As SubSonic.Where In wheres
					' Reset for each criterion, so one criterion's outcome never carries over to
					' the next.
					Dim remove As Boolean = False
					' The property is looked up by the criterion's column name, ignoring case, so
					' that name has to match a property name of this class apart from case.
					Dim compare = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

					' The lookup only works if some public instance property of the item matches
					' the criterion's column name.
					If compare.CanRead Then

						Dim val = compare.GetValue(item, Nothing)

						' Only Comparison.Equals is evaluated here, so a criterion using any other
						' comparison never removes an item.
						Select Case col.Comparison
							Case Comparison.Equals
								' Object.Equals compares the boxed property value with the
								' parameter, and the two types must agree: Integer 5 against a
								' Long 5 counts as different. Nullable properties report 0 or
								' 1900-01-01 instead of Nothing, so a Nothing parameter removes
								' every item. For example, with the criterion Fk_Aluno = 5, an
								' item whose Fk_Aluno is 3 is removed and one with 5 stays.
								If Not Object.Equals(val, col.ParameterValue) Then
									remove = True
								End If
						End Select
					End If

					If remove Then
						Me.Remove(item)
						' One failed criterion is enough to drop the item, so the remaining
						' criteria are not checked for it.
						Exit For
					End If
				Next
			Next

			' Returns the same list it was called on, now reduced; no new collection is made.
			Return Me

		End Function

	End Class

  ''' <summary>
  ''' This is an ActiveRecord class which wraps the M_ConfirmacoesBlocosReuniaoEncarregadoEducacao table.
  ''' </summary>
  <Serializable> _
  Public Class ConfirmacoesBlocosReuniaoEncarregadoEducacao
    Inherits ActiveRecord(Of ConfirmacoesBlocosReuniaoEncarregadoEducacao)
    #Region ".ctors and Default Settings"

    ''' <summary>
    ''' Makes a record for insertion: the schema is ensured first, then SetDefaults applies
    ''' defaults, and MarkNew flags the record so a later Save inserts rather than updates.
    ''' </summary>
    Public Sub New()
      SetSQLProps()
      InitSetDefaults()
      MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one skips SetDefaults; database defaults are
    ''' applied only when useDatabaseDefaults is True, and otherwise the columns are left unset.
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
    ''' Loads an existing row by primary key. Defaults are set first, and the loaded values then
    ''' overwrite them.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by matching one column to a value; columnName should be a database column name
    ''' such as those in the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Must run before any column access, because the property accessors and Columns(n) lookups
    ''' depend on the schema that GetTableSchema registers.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
      GetTableSchema()
    End Sub

    #End Region

    #Region "Schema and Query Accessor"

    Public Shared ReadOnly Property Schema() As TableSchema.Table
      Get
        ' Builds the schema lazily, so the shared accessors and CreateQuery work even before any
        ' record has been constructed.
        If(BaseSchema Is Nothing) Then
          SetSQLProps()
        End If
        Return BaseSchema
      End Get
    End Property

    Private Shared Sub GetTableSchema()
      ' The IsSchemaInitialized guard makes repeated calls from every constructor cheap: the
      ' columns are built and registered only the first time.
      If(Not IsSchemaInitialized) Then
        'Schema declaration
        Dim schema As TableSchema.Table = New TableSchema.Table("M_ConfirmacoesBlocosReuniaoEncarregadoEducacao", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
        ' The columns are added in a fixed order that the shared *Column properties depend on: PK
        ' is 0, FK_Aluno 1, up to ModifiedBy 8. Reordering the additions changes what those
        ' accessors return.
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        'columns

        Dim colvarPk_ConfirmacoesBlocosReuniaoEncarregadoEducacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarPk_ConfirmacoesBlocosReuniaoEncarregadoEducacao.ColumnName = "PK_ConfirmacoesBlocosReuniaoEncarregadoEducacao"
        colvarPk_ConfirmacoesBlocosReuniaoEncarregadoEducacao.DataType = DbType.Int32
        colvarPk_ConfirmacoesBlocosReuniaoEncarregadoEducacao.MaxLength = 0
        ' The database generates the key, so a new record's key is not supplied on insert and
        ' becomes known only after saving.
        colvarPk_ConfirmacoesBlocosReuniaoEncarregadoEducacao.AutoIncrement = True
        colvarPk_ConfirmacoesBlocosReuniaoEncarregadoEducacao.IsNullable = False
        colvarPk_ConfirmacoesBlocosReuniaoEncarregadoEducacao.IsPrimaryKey = True
        colvarPk_ConfirmacoesBlocosReuniaoEncarregadoEducacao.IsForeignKey = False
        colvarPk_ConfirmacoesBlocosReuniaoEncarregadoEducacao.IsReadOnly = False
        
        schema.Columns.Add(colvarPk_ConfirmacoesBlocosReuniaoEncarregadoEducacao)
        
        Dim colvarFk_Aluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFk_Aluno.ColumnName = "FK_Aluno"
        colvarFk_Aluno.DataType = DbType.Int32
        colvarFk_Aluno.MaxLength = 0
        colvarFk_Aluno.AutoIncrement = False
        colvarFk_Aluno.IsNullable = True
        colvarFk_Aluno.IsPrimaryKey = False
        colvarFk_Aluno.IsForeignKey = False
        colvarFk_Aluno.IsReadOnly = False
        
        schema.Columns.Add(colvarFk_Aluno)
        
        Dim colvarFk_BlocosReunioesEE As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFk_BlocosReunioesEE.ColumnName = "FK_BlocosReunioesEE"
        colvarFk_BlocosReunioesEE.DataType = DbType.Int32
        colvarFk_BlocosReunioesEE.MaxLength = 0
        colvarFk_BlocosReunioesEE.AutoIncrement = False
        colvarFk_BlocosReunioesEE.IsNullable = True
        colvarFk_BlocosReunioesEE.IsPrimaryKey = False
        colvarFk_BlocosReunioesEE.IsForeignKey = False
        colvarFk_BlocosReunioesEE.IsReadOnly = False
        
        schema.Columns.Add(colvarFk_BlocosReunioesEE)
        
        Dim colvarDataConfirmacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarDataConfirmacao.ColumnName = "DataConfirmacao"
        colvarDataConfirmacao.DataType = DbType.DateTime
        colvarDataConfirmacao.MaxLength = 0
        colvarDataConfirmacao.AutoIncrement = False
        colvarDataConfirmacao.IsNullable = True
        colvarDataConfirmacao.IsPrimaryKey = False
        colvarDataConfirmacao.IsForeignKey = False
        colvarDataConfirmacao.IsReadOnly = False
        
        schema.Columns.Add(colvarDataConfirmacao)
        
        Dim colvarHoraConfirmacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarHoraConfirmacao.ColumnName = "HoraConfirmacao"
        colvarHoraConfirmacao.DataType = DbType.AnsiString
        ' Hour is stored as text of up to 50 characters, not as a time type, and the property
        ' passes strings through unchanged.
        colvarHoraConfirmacao.MaxLength = 50
        colvarHoraConfirmacao.AutoIncrement = False
        colvarHoraConfirmacao.IsNullable = True
        colvarHoraConfirmacao.IsPrimaryKey = False
        colvarHoraConfirmacao.IsForeignKey = False
        colvarHoraConfirmacao.IsReadOnly = False
        
        schema.Columns.Add(colvarHoraConfirmacao)
        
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
        
        ' BaseSchema is what the Schema property returns. It is assigned before the schema is
        ' registered with the provider, so queries built afterwards see the same table.
        BaseSchema = schema
        'add this schema to the provider
        'so we can query it later
        DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_ConfirmacoesBlocosReuniaoEncarregadoEducacao", schema)
      End If
    End Sub
    
    ''' <summary>
    ''' Starts a SubSonic query against this table's schema, and the Schema access ensures the
    ''' schema exists first.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
      Return New Query(Schema)
    End Function

    #End Region
    
    #Region "Props"
      
        <XmlAttribute("Pk_ConfirmacoesBlocosReuniaoEncarregadoEducacao")> _
        Public Property Pk_ConfirmacoesBlocosReuniaoEncarregadoEducacao As Integer
            Get
                ' Non-nullable key column, read directly as Integer. On an unsaved new record this
                ' typically yields 0.
                Return GetColumnValue(Of Integer)(Columns.Pk_ConfirmacoesBlocosReuniaoEncarregadoEducacao)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_ConfirmacoesBlocosReuniaoEncarregadoEducacao, value)
            End Set
        End Property
      
        <XmlAttribute("Fk_Aluno")> _
        Public Property Fk_Aluno As Integer
            Get
                ' A database NULL comes back as 0, which a caller cannot tell apart from a stored
                ' 0 by this property alone; Fk_AlunoHasValue makes the distinction.
                Dim colValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
                If Not colValue.HasValue Then 
                  Return 0
                Else
                  Return colValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Any value written here, 0 included, is stored as that number, never as NULL;
                ' Fk_AlunoHasValue = False is the way to clear the column.
                SetColumnValue(Columns.Fk_Aluno, value)
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this helper out of serialized XML, where only the value attributes
        ''' appear.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_AlunoHasValue As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_Aluno).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim cValue = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
                ' False always clears the column to NULL. True fills it with 0 only when it is
                ' currently NULL, so an existing value is kept.
                If (Not value) Then 
                    SetColumnValue(Columns.Fk_Aluno, nothing)
                ElseIf value And cValue Is Nothing Then
                    SetColumnValue(Columns.Fk_Aluno, 0)
                End If
            End Set
        End Property
      
        <XmlAttribute("Fk_BlocosReunioesEE")> _
        Public Property Fk_BlocosReunioesEE As Integer
            Get
                Dim colValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_BlocosReunioesEE)
                If Not colValue.HasValue Then 
                  Return 0
                Else
                  Return colValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_BlocosReunioesEE, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property Fk_BlocosReunioesEEHasValue As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_BlocosReunioesEE).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim cValue = GetColumnValue(Of Integer?)(Columns.Fk_BlocosReunioesEE)
                If (Not value) Then 
                    SetColumnValue(Columns.Fk_BlocosReunioesEE, nothing)
                ElseIf value And cValue Is Nothing Then
                    SetColumnValue(Columns.Fk_BlocosReunioesEE, 0)
                End If
            End Set
        End Property
      
        <XmlAttribute("DataConfirmacao")> _
        Public Property DataConfirmacao As DateTime
            Get
                Dim colValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataConfirmacao)
                If colValue Is Nothing Then 
                  ' A NULL date is reported as 1 January 1900, so a real stored value of that date
                  ' looks the same; use DataConfirmacaoHasValue to check.
                  Return New DateTime(1900, 1, 1)
                Else
                  Return colValue
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataConfirmacao, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property DataConfirmacaoHasValue As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.DataConfirmacao).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim cValue = GetColumnValue(Of DateTime?)(Columns.DataConfirmacao)
                If (Not value) Then 
                    SetColumnValue(Columns.DataConfirmacao, nothing)
                ElseIf value And cValue Is Nothing Then
                    ' Setting HasValue to True on a NULL date stores the same 1900-01-01
                    ' placeholder that the getter reports for NULL.
                    SetColumnValue(Columns.DataConfirmacao, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
      
        <XmlAttribute("HoraConfirmacao")> _
        Public Property HoraConfirmacao As String
            Get
                ' String columns need no HasValue helper, because a NULL simply comes back as
                ' Nothing.
                Return GetColumnValue(Of String)(Columns.HoraConfirmacao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.HoraConfirmacao, value)
            End Set
        End Property
      
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As DateTime
            Get
                Dim colValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If colValue Is Nothing Then 
                  Return New DateTime(1900, 1, 1)
                Else
                  Return colValue
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim cValue = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If (Not value) Then 
                    SetColumnValue(Columns.CreatedOn, nothing)
                ElseIf value And cValue Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
      
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property
      
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As DateTime
            Get
                Dim colValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If colValue Is Nothing Then 
                  Return New DateTime(1900, 1, 1)
                Else
                  Return colValue
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim cValue = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If (Not value) Then 
                    SetColumnValue(Columns.ModifiedOn, nothing)
                ElseIf value And cValue Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
      
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property
      
    #End Region
    
    #Region "ObjectDataSource support"


    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Overloads Shared Sub Insert(varFk_Aluno As Integer, varFk_BlocosReunioesEE As Integer, varDataConfirmacao As DateTime, varHoraConfirmacao As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
        ' The parameterless constructor marks the item new and applies defaults, so the Save below
        ' performs an insert.
        Dim item As ConfirmacoesBlocosReuniaoEncarregadoEducacao = New ConfirmacoesBlocosReuniaoEncarregadoEducacao()
        
        ' Every nullable column is written with the argument as given, so 0 or a date is stored,
        ' never NULL.
        item.Fk_Aluno = varFk_Aluno
        
        item.Fk_BlocosReunioesEE = varFk_BlocosReunioesEE
        
        item.DataConfirmacao = varDataConfirmacao
        
        item.HoraConfirmacao = varHoraConfirmacao
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
	
	    ' Inside a web request the saving user is the request's identity; otherwise the thread
	    ' principal's identity name is used. The name is passed to Save.
	    If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)	
        End If
    End Sub
    
    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Overloads Shared Sub Update(varPk_ConfirmacoesBlocosReuniaoEncarregadoEducacao As Integer, varFk_Aluno As Integer, varFk_BlocosReunioesEE As Integer, varDataConfirmacao As DateTime, varHoraConfirmacao As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
        ' The record is built from scratch, not loaded, so every column, audit fields included, is
        ' overwritten with the arguments.
        Dim item As ConfirmacoesBlocosReuniaoEncarregadoEducacao = New ConfirmacoesBlocosReuniaoEncarregadoEducacao()
        
        item.Pk_ConfirmacoesBlocosReuniaoEncarregadoEducacao = varPk_ConfirmacoesBlocosReuniaoEncarregadoEducacao
        
        item.Fk_Aluno = varFk_Aluno
        
        item.Fk_BlocosReunioesEE = varFk_BlocosReunioesEE
        
        item.DataConfirmacao = varDataConfirmacao
        
        item.HoraConfirmacao = varHoraConfirmacao
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
	    ' Clearing IsNew after the key is set turns the Save into an update of the row with that
	    ' key, not an insert.
	    item.IsNew = false
	
	    If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)	
        End If
    End Sub
    
    #End Region
    
    
    
    #Region "Columns Struct"
    Public Shared ReadOnly Property Pk_ConfirmacoesBlocosReuniaoEncarregadoEducacaoColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is valid only while GetTableSchema adds the primary key column first.
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_BlocosReunioesEEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataConfirmacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property HoraConfirmacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
  
    Public  Structure Columns
        ''' <summary>
        ''' A VB structure needs at least one instance member, so this field is what lets Columns,
        ''' which otherwise holds only shared name constants, compile.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' The string values must match the ColumnName set in GetTableSchema, because
        ''' GetColumnValue and SetColumnValue look columns up by these strings.
        ''' </summary>
        Public Shared Pk_ConfirmacoesBlocosReuniaoEncarregadoEducacao As String = "PK_ConfirmacoesBlocosReuniaoEncarregadoEducacao"
        Public Shared Fk_Aluno As String = "FK_Aluno"
        Public Shared Fk_BlocosReunioesEE As String = "FK_BlocosReunioesEE"
        Public Shared DataConfirmacao As String = "DataConfirmacao"
        Public Shared HoraConfirmacao As String = "HoraConfirmacao"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
    
    #End Region
    
End Class
End Namespace
