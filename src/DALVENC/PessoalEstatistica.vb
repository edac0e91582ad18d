' Maps one row of the PessoalEstatistica table in the dbo schema to an ActiveRecord object served
' by the SubSonicProviderVencimentosP provider. A shared table schema is built the first time it
' is needed and lists the 22 columns in a fixed order. The typed properties read values by column
' name, and the ...Column accessors read schema entries by position. Every constructor calls
' SetSQLProps first, so the schema exists before any default is applied or any row is loaded.
' Nullable columns appear as plain values that fall back to 0, False or 1 January 1900, and each
' has a HasValue property to read or force the NULL state. Shared Insert and Update fill a fresh
' instance from their arguments and save it under the current web or thread user name.
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.DALVENC
	''' <summary>
	''' This is an ActiveRecord class which wraps the PessoalEstatistica table.
	''' </summary>
    <Serializable()> _
	Public Class PessoalEstatistica
		Inherits ActiveRecord(Of PessoalEstatistica)

#Region ".ctors and Default Settings"

		''' <summary>
		''' Creates an unsaved row. SetDefaults fills the client-side defaults, then MarkNew flags
		''' the object so that a later Save inserts a row rather than updating one.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

        ''' <summary>
        ''' Creates an unsaved row without calling SetDefaults. When useDatabaseDefaults is True,
        ''' ForceDefaults is applied instead; when it is False, no defaulting step runs at all.
        ''' MarkNew runs in both cases, so Save still inserts.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

		''' <summary>
		''' Gives the constructors one shared defaulting step. Each caller runs SetSQLProps before
		''' this, so the schema is in place before defaults are applied.
		''' </summary>
		Private Sub InitSetDefaults()
            SetDefaults()
		End Sub

        ''' <summary>
        ''' Loads the row whose primary key (the ID column) equals keyID. Unlike the parameterless
        ''' constructor, this one does not call MarkNew, so whether the object counts as new depends
        ''' on LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub
		 
		''' <summary>
		''' Loads by any column rather than by the key. Pass a name from the Columns structure, for
		''' example Columns.IDFuncionario with the value 42, so that the string matches a ColumnName
		''' declared in GetTableSchema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub
		
		''' <summary>
		''' Shared entry point used by every constructor and by Schema. It only delegates to
		''' GetTableSchema, whose IsSchemaInitialized guard makes repeated calls skip the build.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
#End Region
		
#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema on first access and afterwards returns the BaseSchema instance held by
		''' the base class. CreateQuery and every ...Column accessor go through this property, so
		''' they work before any instance of the class has been created.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' BaseSchema stays Nothing until GetTableSchema assigns it. This check is the only
				' trigger for the build when no constructor has run yet.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Describes each column, appends it to the table, stores the table in BaseSchema and
		''' registers it with the provider under the name PessoalEstatistica. That registration lets
		''' queries that name the table find its schema.
		''' </summary>
		Private Shared Sub GetTableSchema()           
			' Guard flag from the ActiveRecord base. Once it is set, later calls skip the whole
			' build, so the columns are described only once.
			If Not IsSchemaInitialized Then			
				'Schema declaration
				Dim tblSchema As TableSchema.Table = New TableSchema.Table("PessoalEstatistica", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				' Starts an empty column collection. The order of the Add calls below fixes the
				' index that each ...Column accessor uses, so inserting or moving a column here
				' shifts every later index.
				tblSchema.Columns = new TableSchema.TableColumnCollection()
				' Schema owner for the table, so the table is addressed as dbo.PessoalEstatistica.
				tblSchema.SchemaName = "dbo"
				'columns
				
				Dim colvarIDFuncionario As New TableSchema.TableColumn(tblSchema)
				' Index 0. MaxLength is 0 for every fixed-size type in this schema; only the three
				' ...By string columns carry a length.
				colvarIDFuncionario.ColumnName = "IDFuncionario"
				colvarIDFuncionario.DataType = DbType.Int32
				colvarIDFuncionario.MaxLength = 0
				colvarIDFuncionario.AutoIncrement = False
				' Nullable in the schema. For this reason the IDFuncionario property reads through
				' Nullable(Of Integer) and has an IDFuncionarioHasValue companion.
				colvarIDFuncionario.IsNullable = True
				colvarIDFuncionario.IsPrimaryKey = False
				colvarIDFuncionario.IsForeignKey = False
				colvarIDFuncionario.IsReadOnly = False
				
				' Appended first, which is why IDFuncionarioColumn returns Schema.Columns(0).
				tblSchema.Columns.Add(colvarIDFuncionario)
				
				Dim colvarAno As New TableSchema.TableColumn(tblSchema)
				' Index 1, a nullable Int32 that is handled the same way as IDFuncionario.
				colvarAno.ColumnName = "Ano"
				colvarAno.DataType = DbType.Int32
				colvarAno.MaxLength = 0
				colvarAno.AutoIncrement = False
				colvarAno.IsNullable = True
				colvarAno.IsPrimaryKey = False
				colvarAno.IsForeignKey = False
				colvarAno.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarAno)
				
				Dim colvarFuncaoLectiva As New TableSchema.TableColumn(tblSchema)
				' First of nine nullable Boolean columns, at indexes 2 through 10. Each one has a
				' Boolean property that reads False for NULL, plus a HasValue companion.
				colvarFuncaoLectiva.ColumnName = "FuncaoLectiva"
				colvarFuncaoLectiva.DataType = DbType.Boolean
				colvarFuncaoLectiva.MaxLength = 0
				colvarFuncaoLectiva.AutoIncrement = False
				colvarFuncaoLectiva.IsNullable = True
				colvarFuncaoLectiva.IsPrimaryKey = False
				colvarFuncaoLectiva.IsForeignKey = False
				colvarFuncaoLectiva.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarFuncaoLectiva)
				
				Dim colvarFuncaoNLectiva As New TableSchema.TableColumn(tblSchema)
				colvarFuncaoNLectiva.ColumnName = "FuncaoNLectiva"
				colvarFuncaoNLectiva.DataType = DbType.Boolean
				colvarFuncaoNLectiva.MaxLength = 0
				colvarFuncaoNLectiva.AutoIncrement = False
				colvarFuncaoNLectiva.IsNullable = True
				colvarFuncaoNLectiva.IsPrimaryKey = False
				colvarFuncaoNLectiva.IsForeignKey = False
				colvarFuncaoNLectiva.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarFuncaoNLectiva)
				
				Dim colvarFLExclusividade As New TableSchema.TableColumn(tblSchema)
				colvarFLExclusividade.ColumnName = "FLExclusividade"
				colvarFLExclusividade.DataType = DbType.Boolean
				colvarFLExclusividade.MaxLength = 0
				colvarFLExclusividade.AutoIncrement = False
				colvarFLExclusividade.IsNullable = True
				colvarFLExclusividade.IsPrimaryKey = False
				colvarFLExclusividade.IsForeignKey = False
				colvarFLExclusividade.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarFLExclusividade)
				
				Dim colvarFLGestao As New TableSchema.TableColumn(tblSchema)
				colvarFLGestao.ColumnName = "FLGestao"
				colvarFLGestao.DataType = DbType.Boolean
				colvarFLGestao.MaxLength = 0
				colvarFLGestao.AutoIncrement = False
				colvarFLGestao.IsNullable = True
				colvarFLGestao.IsPrimaryKey = False
				colvarFLGestao.IsForeignKey = False
				colvarFLGestao.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarFLGestao)
				
				Dim colvarFLApoio As New TableSchema.TableColumn(tblSchema)
				colvarFLApoio.ColumnName = "FLApoio"
				colvarFLApoio.DataType = DbType.Boolean
				colvarFLApoio.MaxLength = 0
				colvarFLApoio.AutoIncrement = False
				colvarFLApoio.IsNullable = True
				colvarFLApoio.IsPrimaryKey = False
				colvarFLApoio.IsForeignKey = False
				colvarFLApoio.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarFLApoio)
				
				Dim colvarFLOutra As New TableSchema.TableColumn(tblSchema)
				colvarFLOutra.ColumnName = "FLOutra"
				colvarFLOutra.DataType = DbType.Boolean
				colvarFLOutra.MaxLength = 0
				colvarFLOutra.AutoIncrement = False
				colvarFLOutra.IsNullable = True
				colvarFLOutra.IsPrimaryKey = False
				colvarFLOutra.IsForeignKey = False
				colvarFLOutra.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarFLOutra)
				
				Dim colvarFNLGestao As New TableSchema.TableColumn(tblSchema)
				colvarFNLGestao.ColumnName = "FNLGestao"
				colvarFNLGestao.DataType = DbType.Boolean
				colvarFNLGestao.MaxLength = 0
				colvarFNLGestao.AutoIncrement = False
				colvarFNLGestao.IsNullable = True
				colvarFNLGestao.IsPrimaryKey = False
				colvarFNLGestao.IsForeignKey = False
				colvarFNLGestao.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarFNLGestao)
				
				Dim colvarFNLActividades As New TableSchema.TableColumn(tblSchema)
				colvarFNLActividades.ColumnName = "FNLActividades"
				colvarFNLActividades.DataType = DbType.Boolean
				colvarFNLActividades.MaxLength = 0
				colvarFNLActividades.AutoIncrement = False
				colvarFNLActividades.IsNullable = True
				colvarFNLActividades.IsPrimaryKey = False
				colvarFNLActividades.IsForeignKey = False
				colvarFNLActividades.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarFNLActividades)
				
				Dim colvarFNLOutra As New TableSchema.TableColumn(tblSchema)
				colvarFNLOutra.ColumnName = "FNLOutra"
				colvarFNLOutra.DataType = DbType.Boolean
				colvarFNLOutra.MaxLength = 0
				colvarFNLOutra.AutoIncrement = False
				colvarFNLOutra.IsNullable = True
				colvarFNLOutra.IsPrimaryKey = False
				colvarFNLOutra.IsForeignKey = False
				colvarFNLOutra.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarFNLOutra)
				
				Dim colvarReducaoIdade As New TableSchema.TableColumn(tblSchema)
				' Indexes 11 to 14 are the four nullable Int32 columns: ReducaoIdade, ReducaoAnos,
				' ReducaoDias and ReducaoHoras.
				colvarReducaoIdade.ColumnName = "ReducaoIdade"
				colvarReducaoIdade.DataType = DbType.Int32
				colvarReducaoIdade.MaxLength = 0
				colvarReducaoIdade.AutoIncrement = False
				colvarReducaoIdade.IsNullable = True
				colvarReducaoIdade.IsPrimaryKey = False
				colvarReducaoIdade.IsForeignKey = False
				colvarReducaoIdade.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarReducaoIdade)
				
				Dim colvarReducaoAnos As New TableSchema.TableColumn(tblSchema)
				colvarReducaoAnos.ColumnName = "ReducaoAnos"
				colvarReducaoAnos.DataType = DbType.Int32
				colvarReducaoAnos.MaxLength = 0
				colvarReducaoAnos.AutoIncrement = False
				colvarReducaoAnos.IsNullable = True
				colvarReducaoAnos.IsPrimaryKey = False
				colvarReducaoAnos.IsForeignKey = False
				colvarReducaoAnos.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarReducaoAnos)
				
				Dim colvarReducaoDias As New TableSchema.TableColumn(tblSchema)
				colvarReducaoDias.ColumnName = "ReducaoDias"
				colvarReducaoDias.DataType = DbType.Int32
				colvarReducaoDias.MaxLength = 0
				colvarReducaoDias.AutoIncrement = False
				colvarReducaoDias.IsNullable = True
				colvarReducaoDias.IsPrimaryKey = False
				colvarReducaoDias.IsForeignKey = False
				colvarReducaoDias.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarReducaoDias)
				
				Dim colvarReducaoHoras As New TableSchema.TableColumn(tblSchema)
				colvarReducaoHoras.ColumnName = "ReducaoHoras"
				colvarReducaoHoras.DataType = DbType.Int32
				colvarReducaoHoras.MaxLength = 0
				colvarReducaoHoras.AutoIncrement = False
				colvarReducaoHoras.IsNullable = True
				colvarReducaoHoras.IsPrimaryKey = False
				colvarReducaoHoras.IsForeignKey = False
				colvarReducaoHoras.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarReducaoHoras)
				
				Dim colvarId As New TableSchema.TableColumn(tblSchema)
				' Index 15 is the only primary key and the only non-nullable column. The property
				' is named Id while the database column is named ID.
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				' Auto-increment means the database supplies the value on insert. For this reason
				' the shared Insert takes no Id argument, while Update needs one to pick the row.
				colvarId.AutoIncrement = True
				colvarId.IsNullable = False
				colvarId.IsPrimaryKey = True
				colvarId.IsForeignKey = False
				colvarId.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarId)
				
				Dim colvarCreatedOn As New TableSchema.TableColumn(tblSchema)
				' Indexes 16 to 21 hold the audit columns in the order On, By, On, By, On, By:
				' three nullable DateTime columns and three AnsiString columns.
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As New TableSchema.TableColumn(tblSchema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' 100 is the length recorded for each AnsiString audit name. The CreatedBy setter
				' passes its value through unchanged, so enforcing the limit is left to the
				' provider and the database.
				colvarCreatedBy.MaxLength = 100
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As New TableSchema.TableColumn(tblSchema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As New TableSchema.TableColumn(tblSchema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 100
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As New TableSchema.TableColumn(tblSchema)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As New TableSchema.TableColumn(tblSchema)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 100
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				
				tblSchema.Columns.Add(colvarDeletedBy)
				
				' Publishes the finished table to the base class before it is registered with the
				' provider. From this point on, the Schema property returns this same instance.
				BaseSchema = tblSchema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("PessoalEstatistica",tblSchema)
			End If
		End Sub
		
#End Region
		
#Region "Query Accessor"
		''' <summary>
		''' Returns a SubSonic Query bound to this table. Going through Schema guarantees that the
		''' schema is built before the query uses it.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region
		
#Region "Props"
		
		''' <summary>
		''' XmlAttribute writes the value as an IDFuncionario attribute. The getter maps a database
		''' NULL to 0, so a stored 0 and a NULL read the same here; IDFuncionarioHasValue tells them
		''' apart.
		''' </summary>
		<XmlAttribute("IDFuncionario")> _
		Public Property IDFuncionario() As Integer 
		Get
			Dim retVal As Integer = 0
			' The column is read twice: once to test for NULL and once to take the value. The
			' Nullable result is converted to Integer only after the null test has passed.
			If GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario) IsNot Nothing Then
				retVal = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)
			End If
			Return retVal
		End Get
			Set (ByVal value As Integer)
				SetColumnValue(Columns.IDFuncionario, value)
			End Set
        End Property
        
		''' <summary>
		''' XmlIgnore keeps this flag out of serialized XML. A NULL IDFuncionario is therefore
		''' written as 0, and the NULL is not restored when the XML is read back.
		''' </summary>
		<XmlIgnore()> _
		Public Property IDFuncionarioHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)  Is Nothing
		End Get
			Set (ByVal value As Boolean)
                ' Setting False writes Nothing into the column, making it NULL. Setting True only
                ' fills a NULL with 0 and leaves an existing value alone. Example: a stored 17
                ' stays 17 after IDFuncionarioHasValue = True and becomes NULL after
                ' IDFuncionarioHasValue = False.
                If Not value Then
                    SetColumnValue(Columns.IDFuncionario, Nothing)
                Else
                    If value Then
                        If GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario) Is Nothing Then

                            ' 0 is the same value the getter reports for NULL. After this
                            ' assignment IDFuncionario still reads 0; only IDFuncionarioHasValue
                            ' changes, to True.
                            SetColumnValue(Columns.IDFuncionario, 0)

                        End If
                    End If
                End If
			End Set
        End Property

		''' <summary>
		''' Follows the same rule as IDFuncionario: a NULL Ano reads as 0, and a stored 5 reads as
		''' 5.
		''' </summary>
		<XmlAttribute("Ano")> _
		Public Property Ano() As Integer 
		Get
			Dim retVal As Integer = 0
			If GetColumnValue(Of Nullable(Of Integer))(Columns.Ano) IsNot Nothing Then
				retVal = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
			End If
			Return retVal
		End Get
			Set (ByVal value As Integer)
				SetColumnValue(Columns.Ano, value)
			End Set
        End Property
        
		''' <summary>
		''' Setting True on a NULL Ano stores 0. Setting False clears the column to NULL whatever it
		''' held before.
		''' </summary>
		<XmlIgnore()> _
		Public Property AnoHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)  Is Nothing
		End Get
			Set (ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.Ano, Nothing)
                Else
                    If value Then
                        If GetColumnValue(Of Nullable(Of Integer))(Columns.Ano) Is Nothing Then

                            SetColumnValue(Columns.Ano, 0)

                        End If
                    End If
                End If
			End Set
        End Property

		''' <summary>
		''' Boolean column whose NULL fallback is False, so an unset flag and an explicit False read
		''' the same. Use FuncaoLectivaHasValue when that difference matters.
		''' </summary>
		<XmlAttribute("FuncaoLectiva")> _
		Public Property FuncaoLectiva() As Boolean 
		Get
			' The default stays False when the column is NULL. The assignment below runs only when
			' a real value exists.
			Dim retVal As Boolean = False
			If GetColumnValue(Of Nullable(Of Boolean))(Columns.FuncaoLectiva) IsNot Nothing Then
				retVal = GetColumnValue(Of Nullable(Of Boolean))(Columns.FuncaoLectiva)
			End If
			Return retVal
		End Get
			Set (ByVal value As Boolean)
				SetColumnValue(Columns.FuncaoLectiva, value)
			End Set
        End Property
        
		''' <summary>
		''' Setting True fills a NULL flag with False, not True. The column then holds a value, but
		''' FuncaoLectiva still reads False.
		''' </summary>
		<XmlIgnore()> _
		Public Property FuncaoLectivaHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.FuncaoLectiva)  Is Nothing
		End Get
			Set (ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.FuncaoLectiva, Nothing)
                Else
                    If value Then
                        If GetColumnValue(Of Nullable(Of Boolean))(Columns.FuncaoLectiva) Is Nothing Then

                            ' Storing False makes FuncaoLectivaHasValue report True. It does not
                            ' change what FuncaoLectiva returns, which was already False.
                            SetColumnValue(Columns.FuncaoLectiva, False)

                        End If
                    End If
                End If
			End Set
        End Property

		''' <summary>
		''' NULL reads as False. Example: a row with FuncaoNLectiva NULL and a row with
		''' FuncaoNLectiva 0 both return False here.
		''' </summary>
		<XmlAttribute("FuncaoNLectiva")> _
		Public Property FuncaoNLectiva() As Boolean 
		Get
			Dim retVal As Boolean = False
			If GetColumnValue(Of Nullable(Of Boolean))(Columns.FuncaoNLectiva) IsNot Nothing Then
				retVal = GetColumnValue(Of Nullable(Of Boolean))(Columns.FuncaoNLectiva)
			End If
			Return retVal
		End Get
			Set (ByVal value As Boolean)
				SetColumnValue(Columns.FuncaoNLectiva, value)
			End Set
        End Property
        
		''' <summary>
		''' Same three-way handling as the other flags: False clears the column to NULL, True on
		''' NULL stores False, and True on an existing value changes nothing.
		''' </summary>
		<XmlIgnore()> _
		Public Property FuncaoNLectivaHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.FuncaoNLectiva)  Is Nothing
		End Get
			Set (ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.FuncaoNLectiva, Nothing)
                Else
                    If value Then
                        If GetColumnValue(Of Nullable(Of Boolean))(Columns.FuncaoNLectiva) Is Nothing Then

                            SetColumnValue(Columns.FuncaoNLectiva, False)

                        End If
                    End If
                End If
			End Set
        End Property

		''' <summary>
		''' Index 4 in the schema. NULL reads as False, and the setter always stores a concrete True
		''' or False, never NULL.
		''' </summary>
		<XmlAttribute("FLExclusividade")> _
		Public Property FLExclusividade() As Boolean 
		Get
			Dim retVal As Boolean = False
			If GetColumnValue(Of Nullable(Of Boolean))(Columns.FLExclusividade) IsNot Nothing Then
				retVal = GetColumnValue(Of Nullable(Of Boolean))(Columns.FLExclusividade)
			End If
			Return retVal
		End Get
			Set (ByVal value As Boolean)
				SetColumnValue(Columns.FLExclusividade, value)
			End Set
        End Property
        
		''' <summary>
		''' The only way to put this column back to NULL through the object is to set
		''' FLExclusividadeHasValue to False.
		''' </summary>
		<XmlIgnore()> _
		Public Property FLExclusividadeHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.FLExclusividade)  Is Nothing
		End Get
			Set (ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.FLExclusividade, Nothing)
                Else
                    If value Then
                        If GetColumnValue(Of Nullable(Of Boolean))(Columns.FLExclusividade) Is Nothing Then

                            SetColumnValue(Columns.FLExclusividade, False)

                        End If
                    End If
                End If
			End Set
        End Property

		''' <summary>
		''' Nullable flag at index 5. A NULL reads as False, and XML output writes False because the
		''' matching HasValue property is not serialized.
		''' </summary>
		<XmlAttribute("FLGestao")> _
		Public Property FLGestao() As Boolean 
		Get
			Dim retVal As Boolean = False
			If GetColumnValue(Of Nullable(Of Boolean))(Columns.FLGestao) IsNot Nothing Then
				retVal = GetColumnValue(Of Nullable(Of Boolean))(Columns.FLGestao)
			End If
			Return retVal
		End Get
			Set (ByVal value As Boolean)
				SetColumnValue(Columns.FLGestao, value)
			End Set
        End Property
        
		''' <summary>
		''' Setting True leaves a stored True intact. Only a NULL is replaced, and it is replaced
		''' with False.
		''' </summary>
		<XmlIgnore()> _
		Public Property FLGestaoHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.FLGestao)  Is Nothing
		End Get
			Set (ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.FLGestao, Nothing)
                Else
                    If value Then
                        If GetColumnValue(Of Nullable(Of Boolean))(Columns.FLGestao) Is Nothing Then

                            SetColumnValue(Columns.FLGestao, False)

                        End If
                    End If
                End If
			End Set
        End Property

		''' <summary>
		''' Nullable flag at index 6, read with the same False fallback as the other flags.
		''' </summary>
		<XmlAttribute("FLApoio")> _
		Public Property FLApoio() As Boolean 
		Get
			Dim retVal As Boolean = False
			If GetColumnValue(Of Nullable(Of Boolean))(Columns.FLApoio) IsNot Nothing Then
				retVal = GetColumnValue(Of Nullable(Of Boolean))(Columns.FLApoio)
			End If
			Return retVal
		End Get
			Set (ByVal value As Boolean)
				SetColumnValue(Columns.FLApoio, value)
			End Set
        End Property
        
		''' <summary>
		''' Setting False followed by True on a row where FLApoio was True leaves the column as
		''' False, because the NULL in between is filled with the fallback.
		''' </summary>
		<XmlIgnore()> _
		Public Property FLApoioHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.FLApoio)  Is Nothing
		End Get
			Set (ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.FLApoio, Nothing)
                Else
                    If value Then
                        If GetColumnValue(Of Nullable(Of Boolean))(Columns.FLApoio) Is Nothing Then

                            SetColumnValue(Columns.FLApoio, False)

                        End If
                    End If
                End If
			End Set
        End Property

		''' <summary>
		''' Nullable flag at index 7. FLOutra reads False both for NULL and for a stored False.
		''' </summary>
		<XmlAttribute("FLOutra")> _
		Public Property FLOutra() As Boolean 
		Get
			Dim retVal As Boolean = False
			If GetColumnValue(Of Nullable(Of Boolean))(Columns.FLOutra) IsNot Nothing Then
				retVal = GetColumnValue(Of Nullable(Of Boolean))(Columns.FLOutra)
			End If
			Return retVal
		End Get
			Set (ByVal value As Boolean)
				SetColumnValue(Columns.FLOutra, value)
			End Set
        End Property
        
		''' <summary>
		''' Clearing the column to NULL here does not touch the other flag columns. Each HasValue
		''' property changes only its own column.
		''' </summary>
		<XmlIgnore()> _
		Public Property FLOutraHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.FLOutra)  Is Nothing
		End Get
			Set (ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.FLOutra, Nothing)
                Else
                    If value Then
                        If GetColumnValue(Of Nullable(Of Boolean))(Columns.FLOutra) Is Nothing Then

                            SetColumnValue(Columns.FLOutra, False)

                        End If
                    End If
                End If
			End Set
        End Property

		''' <summary>
		''' Nullable flag at index 8. A NULL reads as False.
		''' </summary>
		<XmlAttribute("FNLGestao")> _
		Public Property FNLGestao() As Boolean 
		Get
			Dim retVal As Boolean = False
			If GetColumnValue(Of Nullable(Of Boolean))(Columns.FNLGestao) IsNot Nothing Then
				retVal = GetColumnValue(Of Nullable(Of Boolean))(Columns.FNLGestao)
			End If
			Return retVal
		End Get
			Set (ByVal value As Boolean)
				SetColumnValue(Columns.FNLGestao, value)
			End Set
        End Property
        
		''' <summary>
		''' Same handling as FLGestaoHasValue, applied to the separate FNLGestao column.
		''' </summary>
		<XmlIgnore()> _
		Public Property FNLGestaoHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.FNLGestao)  Is Nothing
		End Get
			Set (ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.FNLGestao, Nothing)
                Else
                    If value Then
                        If GetColumnValue(Of Nullable(Of Boolean))(Columns.FNLGestao) Is Nothing Then

                            SetColumnValue(Columns.FNLGestao, False)

                        End If
                    End If
                End If
			End Set
        End Property

		''' <summary>
		''' Nullable flag at index 9. The getter converts NULL to False before returning.
		''' </summary>
		<XmlAttribute("FNLActividades")> _
		Public Property FNLActividades() As Boolean 
		Get
			Dim retVal As Boolean = False
			If GetColumnValue(Of Nullable(Of Boolean))(Columns.FNLActividades) IsNot Nothing Then
				retVal = GetColumnValue(Of Nullable(Of Boolean))(Columns.FNLActividades)
			End If
			Return retVal
		End Get
			Set (ByVal value As Boolean)
				SetColumnValue(Columns.FNLActividades, value)
			End Set
        End Property
        
		''' <summary>
		''' Setting True on NULL stores False, so FNLActividadesHasValue then reads True while
		''' FNLActividades still reads False.
		''' </summary>
		<XmlIgnore()> _
		Public Property FNLActividadesHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.FNLActividades)  Is Nothing
		End Get
			Set (ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.FNLActividades, Nothing)
                Else
                    If value Then
                        If GetColumnValue(Of Nullable(Of Boolean))(Columns.FNLActividades) Is Nothing Then

                            SetColumnValue(Columns.FNLActividades, False)

                        End If
                    End If
                End If
			End Set
        End Property

		''' <summary>
		''' Nullable flag at index 10, the last of the nine Boolean columns.
		''' </summary>
		<XmlAttribute("FNLOutra")> _
		Public Property FNLOutra() As Boolean 
		Get
			Dim retVal As Boolean = False
			If GetColumnValue(Of Nullable(Of Boolean))(Columns.FNLOutra) IsNot Nothing Then
				retVal = GetColumnValue(Of Nullable(Of Boolean))(Columns.FNLOutra)
			End If
			Return retVal
		End Get
			Set (ByVal value As Boolean)
				SetColumnValue(Columns.FNLOutra, value)
			End Set
        End Property
        
		''' <summary>
		''' Setting False stores NULL in FNLOutra; the value takes effect in the database only when
		''' the object is next saved.
		''' </summary>
		<XmlIgnore()> _
		Public Property FNLOutraHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.FNLOutra)  Is Nothing
		End Get
			Set (ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.FNLOutra, Nothing)
                Else
                    If value Then
                        If GetColumnValue(Of Nullable(Of Boolean))(Columns.FNLOutra) Is Nothing Then

                            SetColumnValue(Columns.FNLOutra, False)

                        End If
                    End If
                End If
			End Set
        End Property

		''' <summary>
		''' Nullable Int32 at index 11. A NULL reads as 0, so 0 cannot be told apart from a missing
		''' value without ReducaoIdadeHasValue.
		''' </summary>
		<XmlAttribute("ReducaoIdade")> _
		Public Property ReducaoIdade() As Integer 
		Get
			Dim retVal As Integer = 0
			If GetColumnValue(Of Nullable(Of Integer))(Columns.ReducaoIdade) IsNot Nothing Then
				retVal = GetColumnValue(Of Nullable(Of Integer))(Columns.ReducaoIdade)
			End If
			Return retVal
		End Get
			Set (ByVal value As Integer)
				SetColumnValue(Columns.ReducaoIdade, value)
			End Set
        End Property
        
		''' <summary>
		''' Setting True on a NULL ReducaoIdade stores 0. Setting False writes NULL even if the
		''' column currently holds, for example, 3.
		''' </summary>
		<XmlIgnore()> _
		Public Property ReducaoIdadeHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.ReducaoIdade)  Is Nothing
		End Get
			Set (ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.ReducaoIdade, Nothing)
                Else
                    If value Then
                        If GetColumnValue(Of Nullable(Of Integer))(Columns.ReducaoIdade) Is Nothing Then

                            SetColumnValue(Columns.ReducaoIdade, 0)

                        End If
                    End If
                End If
			End Set
        End Property

		''' <summary>
		''' Nullable Int32 at index 12, read with a 0 fallback. Example: a stored 2 returns 2, and a
		''' NULL returns 0.
		''' </summary>
		<XmlAttribute("ReducaoAnos")> _
		Public Property ReducaoAnos() As Integer 
		Get
			Dim retVal As Integer = 0
			If GetColumnValue(Of Nullable(Of Integer))(Columns.ReducaoAnos) IsNot Nothing Then
				retVal = GetColumnValue(Of Nullable(Of Integer))(Columns.ReducaoAnos)
			End If
			Return retVal
		End Get
			Set (ByVal value As Integer)
				SetColumnValue(Columns.ReducaoAnos, value)
			End Set
        End Property
        
		''' <summary>
		''' Only a NULL is replaced, and it is replaced with 0, so setting ReducaoAnosHasValue to
		''' True never changes a value that is already stored.
		''' </summary>
		<XmlIgnore()> _
		Public Property ReducaoAnosHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.ReducaoAnos)  Is Nothing
		End Get
			Set (ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.ReducaoAnos, Nothing)
                Else
                    If value Then
                        If GetColumnValue(Of Nullable(Of Integer))(Columns.ReducaoAnos) Is Nothing Then

                            SetColumnValue(Columns.ReducaoAnos, 0)

                        End If
                    End If
                End If
			End Set
        End Property

		''' <summary>
		''' Nullable Int32 at index 13. The setter takes a plain Integer, so it cannot write NULL;
		''' use ReducaoDiasHasValue = False for that.
		''' </summary>
		<XmlAttribute("ReducaoDias")> _
		Public Property ReducaoDias() As Integer 
		Get
			Dim retVal As Integer = 0
			If GetColumnValue(Of Nullable(Of Integer))(Columns.ReducaoDias) IsNot Nothing Then
				retVal = GetColumnValue(Of Nullable(Of Integer))(Columns.ReducaoDias)
			End If
			Return retVal
		End Get
			Set (ByVal value As Integer)
				SetColumnValue(Columns.ReducaoDias, value)
			End Set
        End Property
        
		''' <summary>
		''' Same semantics as the other Reducao companions: False clears the column to NULL, and
		''' True fills a NULL with 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property ReducaoDiasHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.ReducaoDias)  Is Nothing
		End Get
			Set (ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.ReducaoDias, Nothing)
                Else
                    If value Then
                        If GetColumnValue(Of Nullable(Of Integer))(Columns.ReducaoDias) Is Nothing Then

                            SetColumnValue(Columns.ReducaoDias, 0)

                        End If
                    End If
                End If
			End Set
        End Property

		''' <summary>
		''' Nullable Int32 at index 14, the last of the Reducao columns. A NULL reads as 0.
		''' </summary>
		<XmlAttribute("ReducaoHoras")> _
		Public Property ReducaoHoras() As Integer 
		Get
			Dim retVal As Integer = 0
			If GetColumnValue(Of Nullable(Of Integer))(Columns.ReducaoHoras) IsNot Nothing Then
				retVal = GetColumnValue(Of Nullable(Of Integer))(Columns.ReducaoHoras)
			End If
			Return retVal
		End Get
			Set (ByVal value As Integer)
				SetColumnValue(Columns.ReducaoHoras, value)
			End Set
        End Property
        
		''' <summary>
		''' Setting True on a NULL ReducaoHoras stores 0, which is what the getter already reported,
		''' so only the HasValue state changes.
		''' </summary>
		<XmlIgnore()> _
		Public Property ReducaoHorasHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.ReducaoHoras)  Is Nothing
		End Get
			Set (ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.ReducaoHoras, Nothing)
                Else
                    If value Then
                        If GetColumnValue(Of Nullable(Of Integer))(Columns.ReducaoHoras) Is Nothing Then

                            SetColumnValue(Columns.ReducaoHoras, 0)

                        End If
                    End If
                End If
			End Set
        End Property

		''' <summary>
		''' Non-nullable primary key, read as a plain Integer with no NULL test. It has no HasValue
		''' companion.
		''' </summary>
		<XmlAttribute("Id")> _
		Public Property Id() As Integer 
		Get
			' Reads with GetColumnValue(Of Integer) directly, unlike the nullable columns that go
			' through Nullable(Of Integer).
			Return GetColumnValue(Of Integer)(Columns.Id)
		End Get
			Set (ByVal value As Integer)
				SetColumnValue(Columns.Id, value)
			End Set
        End Property
        
		''' <summary>
		''' DateTime columns fall back to 1 January 1900 when NULL. A row with no CreatedOn
		''' therefore reports that date rather than Nothing.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime 
		Get
			' The fallback date is built on each read. The assignment below runs only when the
			' column holds a value.
			Dim retVal As DateTime = New DateTime(1900, 1, 1)
			If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing Then
				retVal = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			End If
			Return retVal
		End Get
			Set (ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
        End Property
        
		''' <summary>
		''' Setting True on a NULL CreatedOn stores 1 January 1900, the same date the getter reports
		''' for NULL. CreatedOn reads the same before and after; only CreatedOnHasValue changes.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)  Is Nothing
		End Get
			Set (ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else
                    If value Then
                        If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then

                            SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))

                        End If
                    End If
                End If
			End Set
        End Property

		''' <summary>
		''' String columns have no fallback value and no HasValue companion. The getter returns
		''' whatever GetColumnValue(Of String) gives for the column.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String 
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
			Set (ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
        End Property
        
		''' <summary>
		''' A NULL ModifiedOn reads as 1 January 1900, so callers comparing dates see that date for
		''' a row that has never been modified.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime 
		Get
			Dim retVal As DateTime = New DateTime(1900, 1, 1)
			If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing Then
				retVal = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			End If
			Return retVal
		End Get
			Set (ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
        End Property
        
		''' <summary>
		''' Setting False clears ModifiedOn to NULL. Setting True fills a NULL with 1 January 1900
		''' and leaves an existing date unchanged.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)  Is Nothing
		End Get
			Set (ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else
                    If value Then
                        If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then

                            SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))

                        End If
                    End If
                End If
			End Set
        End Property

		''' <summary>
		''' Plain string pass-through to the ModifiedBy column, which allows up to 100 characters in
		''' the schema.
		''' </summary>
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String 
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
			Set (ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
        End Property
        
		''' <summary>
		''' A NULL DeletedOn reads as 1 January 1900. Use DeletedOnHasValue to tell a NULL apart
		''' from a stored date.
		''' </summary>
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime 
		Get
			Dim retVal As DateTime = New DateTime(1900, 1, 1)
			If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) IsNot Nothing Then
				retVal = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
			End If
			Return retVal
		End Get
			Set (ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
        End Property
        
		''' <summary>
		''' Same rule as CreatedOnHasValue, applied to DeletedOn: True on NULL stores 1 January
		''' 1900, and False stores NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)  Is Nothing
		End Get
			Set (ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                Else
                    If value Then
                        If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then

                            SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))

                        End If
                    End If
                End If
			End Set
        End Property

		''' <summary>
		''' Plain string pass-through to DeletedBy, the last column in the schema.
		''' </summary>
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As String 
		Get
			Return GetColumnValue(Of String)(Columns.DeletedBy)
		End Get
			Set (ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
        End Property
        
#End Region
		
#Region "ForeignKey Properties"
	
#End Region
    
		
#Region "Shared Methods"

        ''' <summary>
        ''' Inserts one row in a single call. A fresh instance is marked new by its constructor,
        ''' each argument is copied onto a property, and Save writes the row. Every parameter except
        ''' the three strings is a value type, so the nullable columns are always written with a
        ''' value; for example, passing 0 for ReducaoDias stores 0, not NULL.
        ''' </summary>
        Public Shared Sub Insert(ByVal varIDFuncionario As Integer, ByVal varAno As Integer, ByVal varFuncaoLectiva As Boolean, ByVal varFuncaoNLectiva As Boolean, ByVal varFLExclusividade As Boolean, ByVal varFLGestao As Boolean, ByVal varFLApoio As Boolean, ByVal varFLOutra As Boolean, ByVal varFNLGestao As Boolean, ByVal varFNLActividades As Boolean, ByVal varFNLOutra As Boolean, ByVal varReducaoIdade As Integer, ByVal varReducaoAnos As Integer, ByVal varReducaoDias As Integer, ByVal varReducaoHoras As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' The parameterless constructor runs SetDefaults and MarkNew. Each property assignment
            ' below then overwrites the default for its column.
            Dim item As New PessoalEstatistica()
            item.IDFuncionario = varIDFuncionario
            item.Ano = varAno
            item.FuncaoLectiva = varFuncaoLectiva
            item.FuncaoNLectiva = varFuncaoNLectiva
            item.FLExclusividade = varFLExclusividade
            item.FLGestao = varFLGestao
            item.FLApoio = varFLApoio
            item.FLOutra = varFLOutra
            item.FNLGestao = varFNLGestao
            item.FNLActividades = varFNLActividades
            item.FNLOutra = varFNLOutra
            item.ReducaoIdade = varReducaoIdade
            item.ReducaoAnos = varReducaoAnos
            item.ReducaoDias = varReducaoDias
            item.ReducaoHoras = varReducaoHoras
            ' The audit dates and names come only from the arguments. Nothing in this method
            ' stamps the current time or the current user into these properties.
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' The user name given to Save comes from the web request when HttpContext.Current
            ' exists, and from the thread's CurrentPrincipal otherwise. This lets the same call
            ' run from ASP.NET pages and from code outside a request.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites the row identified by varId with every argument, including the audit columns.
        ''' The current row is not loaded first, so any column is replaced by the value passed
        ''' rather than kept.
        ''' </summary>
        Public Shared Sub Update(ByVal varIDFuncionario As Integer, ByVal varAno As Integer, ByVal varFuncaoLectiva As Boolean, ByVal varFuncaoNLectiva As Boolean, ByVal varFLExclusividade As Boolean, ByVal varFLGestao As Boolean, ByVal varFLApoio As Boolean, ByVal varFLOutra As Boolean, ByVal varFNLGestao As Boolean, ByVal varFNLActividades As Boolean, ByVal varFNLOutra As Boolean, ByVal varReducaoIdade As Integer, ByVal varReducaoAnos As Integer, ByVal varReducaoDias As Integer, ByVal varReducaoHoras As Integer, ByVal varId As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' Starts from the parameterless constructor, which marks the object as new. The IsNew
            ' assignment further down reverses that mark.
            Dim item As New PessoalEstatistica()
            item.IDFuncionario = varIDFuncionario
            item.Ano = varAno
            item.FuncaoLectiva = varFuncaoLectiva
            item.FuncaoNLectiva = varFuncaoNLectiva
            item.FLExclusividade = varFLExclusividade
            item.FLGestao = varFLGestao
            item.FLApoio = varFLApoio
            item.FLOutra = varFLOutra
            item.FNLGestao = varFNLGestao
            item.FNLActividades = varFNLActividades
            item.FNLOutra = varFNLOutra
            item.ReducaoIdade = varReducaoIdade
            item.ReducaoAnos = varReducaoAnos
            item.ReducaoDias = varReducaoDias
            item.ReducaoHoras = varReducaoHoras
            ' Id is the primary key, and Save uses it to choose which row receives the new values.
            item.Id = varId
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            ' Clearing IsNew after the constructor's MarkNew makes the following Save perform an
            ' update. Without this line, Save would treat the object as a new row.
            item.IsNew = False

            ' Uses the same choice of user name as Insert: the web request user when one exists,
            ' otherwise the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
	
#End Region
	
	
    #Region "Columns Struct"

        ''' <summary>
        ''' Returns the schema column at a fixed position, which must match the Add order in
        ''' GetTableSchema. IDFuncionario was added first, so its index is 0.
        ''' </summary>
        Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
            Get
                ' Reading Schema builds the schema if needed, so this accessor works without any
                ' instance of the class.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        ''' <summary>
        ''' Index 2 is FuncaoLectiva, the first Boolean column added.
        ''' </summary>
        Public Shared ReadOnly Property FuncaoLectivaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property FuncaoNLectivaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property FLExclusividadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property FLGestaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property FLApoioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property FLOutraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property FNLGestaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property FNLActividadesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property FNLOutraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        ''' <summary>
        ''' Index 11 is ReducaoIdade, the first of the four Reducao columns.
        ''' </summary>
        Public Shared ReadOnly Property ReducaoIdadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property ReducaoAnosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property ReducaoDiasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property ReducaoHorasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        ''' <summary>
        ''' Index 15 is ID, the primary key. It sits between ReducaoHoras and the audit columns
        ''' because that is where it was added.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        ''' <summary>
        ''' Indexes 16 to 21 follow the audit columns in the order they were added: CreatedOn,
        ''' CreatedBy, ModifiedOn, ModifiedBy, DeletedOn, DeletedBy.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property

        ''' <summary>
        ''' 21 is the last valid index, matching the 22 columns added in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property

#End Region

#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names as shared strings. The properties pass these to
		''' GetColumnValue and SetColumnValue, so each one must equal a ColumnName set in
		''' GetTableSchema exactly.
		''' </summary>
		Public Structure Columns
            
            Dim x As Integer
			 ''' <summary>
			 ''' The value is used as the lookup key for the IDFuncionario column. Changing this
			 ''' string without changing the schema would make the property read and write an
			 ''' unknown column.
			 ''' </summary>
			 Public Shared IDFuncionario As String = "IDFuncionario"
			 Public Shared Ano As String = "Ano"
			 Public Shared FuncaoLectiva As String = "FuncaoLectiva"
			 Public Shared FuncaoNLectiva As String = "FuncaoNLectiva"
			 Public Shared FLExclusividade As String = "FLExclusividade"
			 Public Shared FLGestao As String = "FLGestao"
			 Public Shared FLApoio As String = "FLApoio"
			 Public Shared FLOutra As String = "FLOutra"
			 Public Shared FNLGestao As String = "FNLGestao"
			 Public Shared FNLActividades As String = "FNLActividades"
			 Public Shared FNLOutra As String = "FNLOutra"
			 Public Shared ReducaoIdade As String = "ReducaoIdade"
			 Public Shared ReducaoAnos As String = "ReducaoAnos"
			 Public Shared ReducaoDias As String = "ReducaoDias"
			 Public Shared ReducaoHoras As String = "ReducaoHoras"
			 ''' <summary>
			 ''' The field is named Id but holds the column name ID. Code that builds queries by
			 ''' name must use this value, not the property name.
			 ''' </summary>
			 Public Shared Id As String = "ID"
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
