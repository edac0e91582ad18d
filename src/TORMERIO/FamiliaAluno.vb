' Maps rows of the "I_FamiliaAluno" table (schema "dbo", provider "SubSonicProviderIdentificacao")
' onto a SubSonic ActiveRecord with typed properties. Each constructor first builds the shared
' schema, which is created once, kept in BaseSchema and registered with the provider, then either
' applies defaults for a new row or loads a stored one. Nullable integer and date columns read
' back as 0 or 1900-01-01 when NULL, with companion HasValue properties to tell these apart or to
' write NULL. Static Insert and Update fill every column and save under the current user's name,
' and the typed column properties index the schema in the order its columns were added.
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.TORMERIO

	''' <summary>
	''' Serializable, together with the XmlAttribute and XmlIgnore markings below, decides what XML
	''' serialization writes: each column value becomes an attribute and the HasValue flags are left
	''' out.
	''' </summary>
	<Serializable()> _
	Public Class FamiliaAluno
		Inherits ActiveRecord(Of FamiliaAluno)
	
		''' <summary>
		''' Builds a new, unsaved row in three steps: the schema first, then SetDefaults, then
		''' MarkNew so that a later Save inserts rather than updates.
		''' </summary>
		Sub New()
			SetSQLProps
			InitSetDefaults
			MarkNew
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is True, ForceDefaults is used in place of the SetDefaults path
		''' of the parameterless constructor; when it is False no defaults are applied at all, yet
		''' the row is still marked new.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean )
			SetSQLProps()
            If useDatabaseDefaults Then ForceDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Gives the constructors one private name for the SetDefaults call.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults
        End Sub

        ''' <summary>
        ''' Loads the stored row whose primary key equals keyID; MarkNew is not called here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row where the named column equals columnValue; columnName should be one of the
        ''' strings in Columns, which match the schema's column names.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared, so every instance and every static member goes through the same one-time schema
        ''' build in GetTableSchema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema lazily on first access, so static callers such as CreateQuery and the
        ''' typed column properties work before any instance exists.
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
            ' The guard keeps repeated constructor calls cheap: the columns are built and
            ' registered only while the base still reports the schema as uninitialised.
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("I_FamiliaAluno", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns
                Dim colvarPkFamiliaAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarPkFamiliaAluno.ColumnName = "PK_FamiliaAluno"
                colvarPkFamiliaAluno.DataType = DbType.Int32
                colvarPkFamiliaAluno.MaxLength = 0
                ' AutoIncrement primary key: the database supplies the value on insert, so Insert
                ' never sets it, while Update sets it to choose the row to overwrite.
                colvarPkFamiliaAluno.AutoIncrement = True
                colvarPkFamiliaAluno.IsNullable = False
                colvarPkFamiliaAluno.IsPrimaryKey = True
                colvarPkFamiliaAluno.IsForeignKey = False
                colvarPkFamiliaAluno.IsReadOnly = False

                schemaTable.Columns.Add(colvarPkFamiliaAluno)

                Dim colvarFkAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkAluno.ColumnName = "FK_Aluno"
                colvarFkAluno.DataType = DbType.Int32
                colvarFkAluno.MaxLength = 0
                colvarFkAluno.AutoIncrement = False
                colvarFkAluno.IsNullable = True
                colvarFkAluno.IsPrimaryKey = False
                ' Declared as a plain nullable integer rather than a foreign key, so the schema
                ' carries no link to another table for FK_Aluno; FK_AlunoRelacionado and
                ' FK_Parentesco are declared the same way.
                colvarFkAluno.IsForeignKey = False
                colvarFkAluno.IsReadOnly = False

                schemaTable.Columns.Add(colvarFkAluno)

                Dim colvarFkAlunoRelacionado As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkAlunoRelacionado.ColumnName = "FK_AlunoRelacionado"
                colvarFkAlunoRelacionado.DataType = DbType.Int32
                colvarFkAlunoRelacionado.MaxLength = 0
                colvarFkAlunoRelacionado.AutoIncrement = False
                colvarFkAlunoRelacionado.IsNullable = True
                colvarFkAlunoRelacionado.IsPrimaryKey = False
                colvarFkAlunoRelacionado.IsForeignKey = False
                colvarFkAlunoRelacionado.IsReadOnly = False

                schemaTable.Columns.Add(colvarFkAlunoRelacionado)

                Dim colvarFkParentesco As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkParentesco.ColumnName = "FK_Parentesco"
                colvarFkParentesco.DataType = DbType.Int32
                colvarFkParentesco.MaxLength = 0
                colvarFkParentesco.AutoIncrement = False
                colvarFkParentesco.IsNullable = True
                colvarFkParentesco.IsPrimaryKey = False
                colvarFkParentesco.IsForeignKey = False
                colvarFkParentesco.IsReadOnly = False

                schemaTable.Columns.Add(colvarFkParentesco)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False

                schemaTable.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                ' AnsiString with MaxLength 250 describes a non-Unicode text column of up to 250
                ' characters; CreatedBy, ModifiedBy and DeletedBy all share this shape.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False

                schemaTable.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False

                schemaTable.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                schemaTable.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False

                schemaTable.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False

                schemaTable.Columns.Add(colvarDeletedBy)

                ' The Schema property checks BaseSchema, so once it is assigned here later calls
                ' stop rebuilding the schema.
                BaseSchema = schemaTable
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("I_FamiliaAluno", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Returns a Query over this table; reading Schema triggers the one-time schema build if no
        ''' instance has been created yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#Region "Properties"

        ''' <summary>
        ''' Read straight as Integer with no NULL handling, since the column is declared not
        ''' nullable.
        ''' </summary>
        <XmlAttribute("Pk_FamiliaAluno")> _
		Public Property Pk_FamiliaAluno As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_FamiliaAluno)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_FamiliaAluno, value)
            End Set
        End Property
		  
		<XmlAttribute("Fk_Aluno")> _
		Public Property Fk_Aluno As Integer
            Get
                ' Reads the column as a nullable integer so that a NULL can be detected; a NULL
                ' comes back as 0, so callers cannot tell a stored 0 from NULL without
                ' Fk_AlunoHasValue.
                Dim columnValue = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)

                If Not columnValue.HasValue Then
                    Return 0
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Always stores a concrete value, so after any assignment, including 0,
                ' Fk_AlunoHasValue reads True.
                SetColumnValue(Columns.Fk_Aluno, value)
            End Set
        End Property

        ''' <summary>
        ''' Left out of XML, so a NULL Fk_Aluno is serialized only through the Fk_Aluno attribute,
        ''' whose getter writes 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_AlunoHasValue As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Aluno).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting False writes Nothing, which clears the column to NULL. Setting True
                ' fills a NULL with 0 and leaves an existing value alone: with the column NULL,
                ' True stores 0 and Fk_Aluno then reads 0; with the column holding 7, True keeps
                ' 7.
                Dim columnValue = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)

                If Not value Then
                    SetColumnValue(Columns.Fk_Aluno, Nothing)
                Else
                    If value And Not columnValue.HasValue Then
                        SetColumnValue(Columns.Fk_Aluno, 0)
                    End If
                End If
            End Set
        End Property
		  
		<XmlAttribute("Fk_AlunoRelacionado")> _
		Public Property Fk_AlunoRelacionado As Integer
            Get
                ' Follows the same NULL-to-0 rule as Fk_Aluno; check Fk_AlunoRelacionadoHasValue
                ' to tell a NULL from a stored 0.
                Dim columnValue = GetColumnValue(Of Integer?)(Columns.Fk_AlunoRelacionado)

                If Not columnValue.HasValue Then
                    Return 0
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_AlunoRelacionado, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_AlunoRelacionadoHasValue As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_AlunoRelacionado).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False clears FK_AlunoRelacionado to NULL; True stores 0 only if the column is
                ' currently NULL.
                Dim columnValue = GetColumnValue(Of Integer?)(Columns.Fk_AlunoRelacionado)

                If Not value Then
                    SetColumnValue(Columns.Fk_AlunoRelacionado, Nothing)
                Else
                    If value And Not columnValue.HasValue Then
                        SetColumnValue(Columns.Fk_AlunoRelacionado, 0)
                    End If
                End If
            End Set
        End Property
		  
		<XmlAttribute("Fk_Parentesco")> _
		Public Property Fk_Parentesco As Integer
            Get
                ' A NULL comes back as 0, as with the other FK properties.
                Dim columnValue = GetColumnValue(Of Integer?)(Columns.Fk_Parentesco)

                If Not columnValue.HasValue Then
                    Return 0
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Parentesco, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_ParentescoHasValue As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Parentesco).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Same pattern: False writes NULL, and True fills a NULL with 0 while keeping any
                ' existing value.
                Dim columnValue = GetColumnValue(Of Integer?)(Columns.Fk_Parentesco)

                If Not value Then
                    SetColumnValue(Columns.Fk_Parentesco, Nothing)
                Else
                    If value And Not columnValue.HasValue Then
                        SetColumnValue(Columns.Fk_Parentesco, 0)
                    End If
                End If
            End Set
        End Property
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
            Get
                ' A NULL date comes back as 1900-01-01, so that date means "no value" unless
                ' CreatedOnHasValue is checked.
                Dim columnValue = GetColumnValue(Of DateTime?)(Columns.CreatedOn)

                If Not columnValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting True on a NULL CreatedOn stores 1900-01-01, the same date the getter
                ' returns for NULL, so CreatedOn reads the same before and after while
                ' CreatedOnHasValue flips from False to True.
                Dim columnValue = GetColumnValue(Of DateTime?)(Columns.CreatedOn)

                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else
                    If value And Not columnValue.HasValue Then
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property
		  
		''' <summary>
		''' Strings need no HasValue companion: a NULL column comes back as Nothing, and Nothing can
		''' be written back.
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
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
            Get
                ' A NULL ModifiedOn reads as 1900-01-01; use ModifiedOnHasValue to tell the two
                ' apart.
                Dim columnValue = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)

                If Not columnValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False clears ModifiedOn to NULL; True stores 1900-01-01 only when the column is
                ' NULL.
                Dim columnValue = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)

                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else
                    If value And Not columnValue.HasValue Then
                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                    End If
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
		  
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As DateTime
            Get
                ' A NULL DeletedOn reads as 1900-01-01, so a row with no deletion date and a row
                ' dated 1900-01-01 look the same through this property.
                Dim columnValue = GetColumnValue(Of DateTime?)(Columns.DeletedOn)

                If Not columnValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DeletedOnHasValue As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Same rule as the other date flags: False writes NULL, and True fills only a
                ' NULL, using 1900-01-01.
                Dim columnValue = GetColumnValue(Of DateTime?)(Columns.DeletedOn)

                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                Else
                    If value And Not columnValue.HasValue Then
                        SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property
		  
		''' <summary>
		''' No NULL handling: Nothing in, Nothing out.
		''' </summary>
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property
		

#End Region

#Region "Methods"
		
		
        ''' <summary>
        ''' Creates a new row from the given values and saves it. Because each nullable column is
        ''' assigned through its non-nullable property, none of them is saved as NULL: passing 0
        ''' stores 0, and passing 1900-01-01 stores that date. The primary key is left to the
        ''' database.
        ''' </summary>
        Public Shared Sub Insert(varFk_Aluno As Integer, varFk_AlunoRelacionado As Integer, varFk_Parentesco As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
            Dim item As New FamiliaAluno()

            item.Fk_Aluno = varFk_Aluno
            item.Fk_AlunoRelacionado = varFk_AlunoRelacionado
            item.Fk_Parentesco = varFk_Parentesco
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' Save receives the current user's name: the web request's user when an HttpContext
            ' exists, otherwise the thread's principal, so the same call works inside and outside
            ' a web request.
            If (System.Web.HttpContext.Current IsNot Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


        ''' <summary>
        ''' Overwrites the row with primary key varPk_FamiliaAluno without reading it first: every
        ''' column, the audit fields included, takes the supplied value, and as in Insert none of
        ''' them becomes NULL.
        ''' </summary>
        Public Shared Sub Update(varPk_FamiliaAluno As Integer, varFk_Aluno As Integer, varFk_AlunoRelacionado As Integer, varFk_Parentesco As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
            Dim item As New FamiliaAluno()
            item.Pk_FamiliaAluno = varPk_FamiliaAluno
            item.Fk_Aluno = varFk_Aluno
            item.Fk_AlunoRelacionado = varFk_AlunoRelacionado
            item.Fk_Parentesco = varFk_Parentesco
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            ' The parameterless constructor marked this object new; clearing IsNew here makes Save
            ' update the existing row instead of inserting another.
            item.IsNew = False

            If (System.Web.HttpContext.Current IsNot Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' The index here and in the properties below is the position at which GetTableSchema added
        ''' the column, and each must match that order.
        ''' </summary>
        Public Shared ReadOnly Property Pk_FamiliaAlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
		
		
        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
		
		
        Public Shared ReadOnly Property Fk_AlunoRelacionadoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
		
		
        Public Shared ReadOnly Property Fk_ParentescoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
		
		
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 4 is CreatedOn, the fifth column added.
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
		
		
#End Region

#Region "Columns Struct"
		
         ''' <summary>
         ''' Column names as strings, used by the property accessors to read and write values. Each
         ''' must equal a ColumnName set in GetTableSchema, for example Pk_FamiliaAluno maps to
         ''' "PK_FamiliaAluno" with that casing.
         ''' </summary>
         Public Structure Columns
		    public x as Integer
			
			 ''' <summary>
			 ''' These are Shared fields, not constants, so assigning one changes the column name
			 ''' used by every accessor that reads that field.
			 ''' </summary>
			 Public Shared Pk_FamiliaAluno As String = "PK_FamiliaAluno"
			 Public Shared Fk_Aluno As String = "FK_Aluno"
			 Public Shared Fk_AlunoRelacionado As String = "FK_AlunoRelacionado"
			 Public Shared Fk_Parentesco As String = "FK_Parentesco"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			 Public Shared DeletedOn As String = "DeletedOn"
			 Public Shared DeletedBy As String = "DeletedBy"
		    
		End Structure
		        
#End Region

   End Class
  
End Namespace
