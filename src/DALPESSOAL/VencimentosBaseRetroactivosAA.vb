' Maps one database table to an object. A shared schema describing twenty-three columns is built
' once and registered with a named data provider. Each instance then holds one row, and its values
' are read and written by column name through the inherited ActiveRecord base. Constructors first
' make sure the schema exists, then either apply defaults and mark the object new, or load an
' existing row by key or by a column value. Typed properties show null columns as 0, False or 1
' January 1900, while paired HasValue properties expose and control the null state itself. The
' shared Insert and Update methods fill every column from their arguments and save under the
' current web or thread user name.
#Region "Start of ActiveRecord generated code that should not be modified"

Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Sugar


Namespace LorroTix.DALPESSOAL
#Region "Model"
	''' <summary>
    ''' ActiveRecord class which wraps the VencimentosBaseRetroactivosAA table.
    ''' </summary>
    <Serializable()> _
	Public Class VencimentosBaseRetroactivosAA
        Inherits ActiveRecord(Of VencimentosBaseRetroactivosAA)
		
		#Region ".ctors and Default Settings"
		
        ''' <summary>
        ''' Creates an empty row object. The schema is prepared before defaults are applied, so the
        ''' column definitions exist when SetDefaults runs. MarkNew comes last, so a later Save
        ''' treats this object as a row to insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            
            ' The shared Insert relies on this marking. Update uses this same constructor and
            ' therefore has to set IsNew back to False before it saves.
            MarkNew()
        End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this one never calls SetDefaults. With
		''' useDatabaseDefaults = True it calls ForceDefaults instead. With False no default step
		''' runs at all before MarkNew.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
			' Only the True case reaches ForceDefaults; a False argument skips straight to
			' MarkNew.
			if useDatabaseDefaults  then
                ForceDefaults()
			End If
            
            MarkNew()
        End Sub
        
        ''' <summary>
        ''' Gives three constructors one shared defaults step. Changing the body here affects the
        ''' parameterless, key and column-value constructors together, but not the Boolean one,
        ''' which calls ForceDefaults directly.
        ''' </summary>
        Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by its primary key value. Defaults are applied first, so every
		''' column the load fills replaces its default value.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            ' keyID is matched against PK_VencimentoBaseRetroativoAA, the only column marked
            ' IsPrimaryKey in GetTableSchema.
            LoadByKey(keyID)
        End Sub
		 
		''' <summary>
		''' Loads by any column instead of the key. columnName should be one of the strings in the
		''' Columns structure, for example Columns.Fk_VencimentoBase with the value 12.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName,columnValue)
        End Sub
		
		''' <summary>
		''' Shared entry point used by every constructor and by Schema. It only delegates to
		''' GetTableSchema, whose IsSchemaInitialized check means nothing is rebuilt after the first
		''' successful call.
		''' </summary>
		Protected Shared Sub SetSQLProps()
            GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema lazily on first access. This lets shared members such as CreateQuery
		''' and the typed column properties work before any instance has been constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema is assigned at the end of GetTableSchema, so Nothing here means the
                ' schema has not yet been built for this class.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property
		
        ''' <summary>
        ''' Builds the table description once. Twenty-three columns are added in a fixed order, and
        ''' that order is the contract behind the typed column properties further down, which fetch
        ''' columns by position 0 to 22. Inserting or reordering a column here shifts every later
        ''' position, so those properties must be renumbered with it.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' Without this guard, each constructor call would build a new schema object and call
            ' AddSchema on the provider again.
            If Not IsSchemaInitialized Then
				'Schema declaration
                Dim tblSchema As TableSchema.Table
                ' The provider named here is the same one the finished schema is added to at the
                ' end. Both names must change together if the table is moved to another provider.
                tblSchema = New TableSchema.Table("VencimentosBaseRetroactivosAA", TableType.Table, DataService.GetInstance("SubSonicProviderFenneZa"))
				tblSchema.Columns = New TableSchema.TableColumnCollection()
                tblSchema.SchemaName = "dbo"
                'columns
                
                Dim colvarPkVencimentoBaseRetroativoAA As New TableSchema.TableColumn(tblSchema)
                ' Column 0, the row identity. AutoIncrement True and IsNullable False mean the
                ' database supplies the value on insert. That is why Insert never assigns
                ' Pk_VencimentoBaseRetroativoAA while Update must.
                colvarPkVencimentoBaseRetroativoAA.ColumnName = "PK_VencimentoBaseRetroativoAA"
                colvarPkVencimentoBaseRetroativoAA.DataType = DbType.Int32
                colvarPkVencimentoBaseRetroativoAA.MaxLength = 0
                colvarPkVencimentoBaseRetroativoAA.AutoIncrement = True
                colvarPkVencimentoBaseRetroativoAA.IsNullable = False
                colvarPkVencimentoBaseRetroativoAA.IsPrimaryKey = True
                colvarPkVencimentoBaseRetroativoAA.IsForeignKey = False
                colvarPkVencimentoBaseRetroativoAA.IsReadOnly = False
                tblSchema.Columns.Add(colvarPkVencimentoBaseRetroativoAA)
                
                Dim colvarFkVencimentoBase As New TableSchema.TableColumn(tblSchema)
                ' Column 1, a nullable Int32 with IsForeignKey False, so the schema records no
                ' relation for it. The Fk_VencimentoBase property reads a NULL here as 0.
                colvarFkVencimentoBase.ColumnName = "Fk_VencimentoBase"
                colvarFkVencimentoBase.DataType = DbType.Int32
                colvarFkVencimentoBase.MaxLength = 0
                colvarFkVencimentoBase.AutoIncrement = False
                colvarFkVencimentoBase.IsNullable = True
                colvarFkVencimentoBase.IsPrimaryKey = False
                colvarFkVencimentoBase.IsForeignKey = False
                colvarFkVencimentoBase.IsReadOnly = False
                tblSchema.Columns.Add(colvarFkVencimentoBase)
                
                Dim colvarAnoDoRetroativo As New TableSchema.TableColumn(tblSchema)
                ' Columns 2 to 4 are nullable Int32 values, and their properties map NULL to 0.
                colvarAnoDoRetroativo.ColumnName = "AnoDoRetroativo"
                colvarAnoDoRetroativo.DataType = DbType.Int32
                colvarAnoDoRetroativo.MaxLength = 0
                colvarAnoDoRetroativo.AutoIncrement = False
                colvarAnoDoRetroativo.IsNullable = True
                colvarAnoDoRetroativo.IsPrimaryKey = False
                colvarAnoDoRetroativo.IsForeignKey = False
                colvarAnoDoRetroativo.IsReadOnly = False
                tblSchema.Columns.Add(colvarAnoDoRetroativo)
                
                Dim colvarMesDoRetroativo As New TableSchema.TableColumn(tblSchema)
                colvarMesDoRetroativo.ColumnName = "MesDoRetroativo"
                colvarMesDoRetroativo.DataType = DbType.Int32
                colvarMesDoRetroativo.MaxLength = 0
                colvarMesDoRetroativo.AutoIncrement = False
                colvarMesDoRetroativo.IsNullable = True
                colvarMesDoRetroativo.IsPrimaryKey = False
                colvarMesDoRetroativo.IsForeignKey = False
                colvarMesDoRetroativo.IsReadOnly = False
                tblSchema.Columns.Add(colvarMesDoRetroativo)
                
                Dim colvarIndiceMesRetroativo As New TableSchema.TableColumn(tblSchema)
                colvarIndiceMesRetroativo.ColumnName = "IndiceMesRetroativo"
                colvarIndiceMesRetroativo.DataType = DbType.Int32
                colvarIndiceMesRetroativo.MaxLength = 0
                colvarIndiceMesRetroativo.AutoIncrement = False
                colvarIndiceMesRetroativo.IsNullable = True
                colvarIndiceMesRetroativo.IsPrimaryKey = False
                colvarIndiceMesRetroativo.IsForeignKey = False
                colvarIndiceMesRetroativo.IsReadOnly = False
                tblSchema.Columns.Add(colvarIndiceMesRetroativo)
                
                Dim colvarVencRecebidoMesRetroativo As New TableSchema.TableColumn(tblSchema)
                colvarVencRecebidoMesRetroativo.ColumnName = "VencRecebidoMesRetroativo"
                ' Columns 5 and 6 are stored as DbType.Double, so values are binary floating
                ' point. For example, 0.1 + 0.2 reads back as 0.30000000000000004, not exactly
                ' 0.3.
                colvarVencRecebidoMesRetroativo.DataType = DbType.Double
                colvarVencRecebidoMesRetroativo.MaxLength = 0
                colvarVencRecebidoMesRetroativo.AutoIncrement = False
                colvarVencRecebidoMesRetroativo.IsNullable = True
                colvarVencRecebidoMesRetroativo.IsPrimaryKey = False
                colvarVencRecebidoMesRetroativo.IsForeignKey = False
                colvarVencRecebidoMesRetroativo.IsReadOnly = False
                tblSchema.Columns.Add(colvarVencRecebidoMesRetroativo)
                
                Dim colvarValorRetroativo As New TableSchema.TableColumn(tblSchema)
                colvarValorRetroativo.ColumnName = "ValorRetroativo"
                colvarValorRetroativo.DataType = DbType.Double
                colvarValorRetroativo.MaxLength = 0
                colvarValorRetroativo.AutoIncrement = False
                colvarValorRetroativo.IsNullable = True
                colvarValorRetroativo.IsPrimaryKey = False
                colvarValorRetroativo.IsForeignKey = False
                colvarValorRetroativo.IsReadOnly = False
                tblSchema.Columns.Add(colvarValorRetroativo)
                
                Dim colvarSubFerias As New TableSchema.TableColumn(tblSchema)
                colvarSubFerias.ColumnName = "SubFerias"
                ' Columns 7 to 10 are nullable Boolean flags. Each property reads NULL as False,
                ' so only the matching HasValue property tells an unset flag from a stored False.
                colvarSubFerias.DataType = DbType.Boolean
                colvarSubFerias.MaxLength = 0
                colvarSubFerias.AutoIncrement = False
                colvarSubFerias.IsNullable = True
                colvarSubFerias.IsPrimaryKey = False
                colvarSubFerias.IsForeignKey = False
                colvarSubFerias.IsReadOnly = False
                tblSchema.Columns.Add(colvarSubFerias)
                
                Dim colvarSubNatal As New TableSchema.TableColumn(tblSchema)
                colvarSubNatal.ColumnName = "SubNatal"
                colvarSubNatal.DataType = DbType.Boolean
                colvarSubNatal.MaxLength = 0
                colvarSubNatal.AutoIncrement = False
                colvarSubNatal.IsNullable = True
                colvarSubNatal.IsPrimaryKey = False
                colvarSubNatal.IsForeignKey = False
                colvarSubNatal.IsReadOnly = False
                tblSchema.Columns.Add(colvarSubNatal)
                
                Dim colvarRegistoManual As New TableSchema.TableColumn(tblSchema)
                colvarRegistoManual.ColumnName = "RegistoManual"
                colvarRegistoManual.DataType = DbType.Boolean
                colvarRegistoManual.MaxLength = 0
                colvarRegistoManual.AutoIncrement = False
                colvarRegistoManual.IsNullable = True
                colvarRegistoManual.IsPrimaryKey = False
                colvarRegistoManual.IsForeignKey = False
                colvarRegistoManual.IsReadOnly = False
                tblSchema.Columns.Add(colvarRegistoManual)
                
                Dim colvarAlteracaoManual As New TableSchema.TableColumn(tblSchema)
                colvarAlteracaoManual.ColumnName = "AlteracaoManual"
                colvarAlteracaoManual.DataType = DbType.Boolean
                colvarAlteracaoManual.MaxLength = 0
                colvarAlteracaoManual.AutoIncrement = False
                colvarAlteracaoManual.IsNullable = True
                colvarAlteracaoManual.IsPrimaryKey = False
                colvarAlteracaoManual.IsForeignKey = False
                colvarAlteracaoManual.IsReadOnly = False
                tblSchema.Columns.Add(colvarAlteracaoManual)
                
                Dim colvarVencimentoBaseAtual As New TableSchema.TableColumn(tblSchema)
                colvarVencimentoBaseAtual.ColumnName = "VencimentoBaseAtual"
                ' Columns 11 to 14 are further nullable Double values; like the other numeric
                ' columns, they read as 0 when NULL.
                colvarVencimentoBaseAtual.DataType = DbType.Double
                colvarVencimentoBaseAtual.MaxLength = 0
                colvarVencimentoBaseAtual.AutoIncrement = False
                colvarVencimentoBaseAtual.IsNullable = True
                colvarVencimentoBaseAtual.IsPrimaryKey = False
                colvarVencimentoBaseAtual.IsForeignKey = False
                colvarVencimentoBaseAtual.IsReadOnly = False
                tblSchema.Columns.Add(colvarVencimentoBaseAtual)
                
                Dim colvarNumeroDiasVenc As New TableSchema.TableColumn(tblSchema)
                colvarNumeroDiasVenc.ColumnName = "NumeroDiasVenc"
                colvarNumeroDiasVenc.DataType = DbType.Double
                colvarNumeroDiasVenc.MaxLength = 0
                colvarNumeroDiasVenc.AutoIncrement = False
                colvarNumeroDiasVenc.IsNullable = True
                colvarNumeroDiasVenc.IsPrimaryKey = False
                colvarNumeroDiasVenc.IsForeignKey = False
                colvarNumeroDiasVenc.IsReadOnly = False
                tblSchema.Columns.Add(colvarNumeroDiasVenc)
                
                Dim colvarNumDiasGreve As New TableSchema.TableColumn(tblSchema)
                colvarNumDiasGreve.ColumnName = "NumDiasGreve"
                colvarNumDiasGreve.DataType = DbType.Double
                colvarNumDiasGreve.MaxLength = 0
                colvarNumDiasGreve.AutoIncrement = False
                colvarNumDiasGreve.IsNullable = True
                colvarNumDiasGreve.IsPrimaryKey = False
                colvarNumDiasGreve.IsForeignKey = False
                colvarNumDiasGreve.IsReadOnly = False
                tblSchema.Columns.Add(colvarNumDiasGreve)
                
                Dim colvarNumTemposHorasGreve As New TableSchema.TableColumn(tblSchema)
                colvarNumTemposHorasGreve.ColumnName = "NumTemposHorasGreve"
                colvarNumTemposHorasGreve.DataType = DbType.Double
                colvarNumTemposHorasGreve.MaxLength = 0
                colvarNumTemposHorasGreve.AutoIncrement = False
                colvarNumTemposHorasGreve.IsNullable = True
                colvarNumTemposHorasGreve.IsPrimaryKey = False
                colvarNumTemposHorasGreve.IsForeignKey = False
                colvarNumTemposHorasGreve.IsReadOnly = False
                tblSchema.Columns.Add(colvarNumTemposHorasGreve)
                
                Dim colvarMudouSSCGA As New TableSchema.TableColumn(tblSchema)
                colvarMudouSSCGA.ColumnName = "MudouSSCGA"
                ' Columns 15 and 16 are the last two nullable Boolean flags before the audit
                ' columns.
                colvarMudouSSCGA.DataType = DbType.Boolean
                colvarMudouSSCGA.MaxLength = 0
                colvarMudouSSCGA.AutoIncrement = False
                colvarMudouSSCGA.IsNullable = True
                colvarMudouSSCGA.IsPrimaryKey = False
                colvarMudouSSCGA.IsForeignKey = False
                colvarMudouSSCGA.IsReadOnly = False
                tblSchema.Columns.Add(colvarMudouSSCGA)
                
                Dim colvarHorarioIncompleto As New TableSchema.TableColumn(tblSchema)
                colvarHorarioIncompleto.ColumnName = "HorarioIncompleto"
                colvarHorarioIncompleto.DataType = DbType.Boolean
                colvarHorarioIncompleto.MaxLength = 0
                colvarHorarioIncompleto.AutoIncrement = False
                colvarHorarioIncompleto.IsNullable = True
                colvarHorarioIncompleto.IsPrimaryKey = False
                colvarHorarioIncompleto.IsForeignKey = False
                colvarHorarioIncompleto.IsReadOnly = False
                tblSchema.Columns.Add(colvarHorarioIncompleto)
                
                Dim colvarCreatedOn As New TableSchema.TableColumn(tblSchema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' Columns 17 to 22 form three pairs, each a nullable DateTime followed by a
                ' nullable AnsiString, for created, modified and deleted.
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
                ' MaxLength 250 is set only on the three AnsiString columns. Every other column
                ' uses 0 because its size is fixed by its type.
                colvarCreatedBy.MaxLength = 250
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
                colvarModifiedBy.MaxLength = 250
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
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarDeletedBy)
                
                ' Assigned before the provider registration below, so Schema returns this table
                ' from then on. The schema is registered under the table name, and the
                ' IsSchemaInitialized guard at the top is what keeps later calls from repeating
                ' this work.
                BaseSchema = tblSchema
				'add this schema to the provider
				'so we can query it later
                DataService.Providers("SubSonicProviderFenneZa").AddSchema("VencimentosBaseRetroactivosAA",tblSchema)
            End If
        End Sub
        
		''' <summary>
		''' Returns a new Query bound to the shared schema on every call. Reading Schema here builds
		''' the schema first if nothing else has done so yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
		
		#End Region
	
        #Region "Props"
		  
		''' <summary>
		''' Primary key property. Unlike the other numeric properties, it reads the column as a
		''' plain Integer with no null check, matching the column's IsNullable False declaration.
		''' </summary>
		<XmlAttribute("Pk_VencimentoBaseRetroativoAA")> _
		Public Property Pk_VencimentoBaseRetroativoAA As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoBaseRetroativoAA)
			End Get
		    Set
				' Assigning the key by hand is how Update targets an existing row. For objects
				' saved through Insert, the database assigns the key instead.
				SetColumnValue(Columns.Pk_VencimentoBaseRetroativoAA, Value)
            End Set
        End Property
		
		''' <summary>
		''' Reading returns 0 for NULL, so a row with no Fk_VencimentoBase and a row holding 0 look
		''' the same here. Fk_VencimentoBaseHasValue is the way to tell them apart.
		''' </summary>
		<XmlAttribute("Fk_VencimentoBase")> _
		Public Property Fk_VencimentoBase As Integer
			Get
				Dim M_Value As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_VencimentoBase)
				If M_Value Is Nothing Then
		Return 0
		Else
		' In this branch M_Value is known to hold a value, so returning it converts it to the
		' plain Integer result.
		Return M_Value
		End If
			End Get
		    Set
				' Any Integer written here, including 0, is stored as a value and never as NULL.
				' Storing NULL requires setting Fk_VencimentoBaseHasValue to False.
				SetColumnValue(Columns.Fk_VencimentoBase, value)
            End Set
        End Property  
	  
		''' <summary>
		''' Exposes the NULL state of Fk_VencimentoBase and is excluded from XML serialization.
		''' Serialized objects therefore carry only the 0-for-NULL value of the main property.
		''' </summary>
		<XmlIgnore()> _
     Public Property Fk_VencimentoBaseHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_VencimentoBase) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            ' Setter rules: False always writes NULL. True writes 0 only when the column is
            ' currently NULL and otherwise leaves the stored value alone. For example, with
            ' Fk_VencimentoBase = 7, setting True keeps 7, while setting False makes the getter
            ' return 0 and this property return False.
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_VencimentoBase)
            If shouldChangeToNull Then
                SetColumnValue(Columns.Fk_VencimentoBase, Nothing)
            ElseIf value And M_Value Is Nothing Then
                ' Reached only when value is True and the column is NULL, because the False case
                ' was handled above. The 0 written is the same placeholder the getter shows for
                ' NULL.
                SetColumnValue(Columns.Fk_VencimentoBase, 0)
            End If
        End Set
    End Property
		
		''' <summary>
		''' Integer property over column 2. NULL reads as 0, exactly like a stored 0.
		''' </summary>
		<XmlAttribute("AnoDoRetroativo")> _
		Public Property AnoDoRetroativo As Integer
			Get
				Dim M_Value As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoDoRetroativo)
				If M_Value Is Nothing Then
		Return 0
		Else
		Return M_Value
		End If
			End Get
		    Set
				SetColumnValue(Columns.AnoDoRetroativo, value)
            End Set
        End Property  
	  
		<XmlIgnore()> _
     Public Property AnoDoRetroativoHasValue() As Boolean
        Get
            ' Runs the same null test as the AnoDoRetroativo getter, but returns the test result
            ' itself instead of substituting 0.
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoDoRetroativo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            ' Follows the same three-way rule as Fk_VencimentoBaseHasValue: False clears to NULL,
            ' True on a NULL stores 0, and True on an existing value changes nothing.
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoDoRetroativo)
            If shouldChangeToNull Then
                SetColumnValue(Columns.AnoDoRetroativo, Nothing)
            ElseIf value And M_Value Is Nothing Then
                SetColumnValue(Columns.AnoDoRetroativo, 0)
            End If
        End Set
    End Property
		
		''' <summary>
		''' Property over column 3. Assigning it always stores a value, so after
		''' model.MesDoRetroativo = 0, MesDoRetroativoHasValue returns True even though the getter
		''' shows the same 0 as for NULL.
		''' </summary>
		<XmlAttribute("MesDoRetroativo")> _
		Public Property MesDoRetroativo As Integer
			Get
				Dim M_Value As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.MesDoRetroativo)
				If M_Value Is Nothing Then
		Return 0
		Else
		Return M_Value
		End If
			End Get
		    Set
				SetColumnValue(Columns.MesDoRetroativo, value)
            End Set
        End Property  
	  
		<XmlIgnore()> _
     Public Property MesDoRetroativoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.MesDoRetroativo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.MesDoRetroativo)
            ' Clearing to NULL happens whatever the column held before, including when it is
            ' already NULL.
            If shouldChangeToNull Then
                SetColumnValue(Columns.MesDoRetroativo, Nothing)
            ElseIf value And M_Value Is Nothing Then
                SetColumnValue(Columns.MesDoRetroativo, 0)
            End If
        End Set
    End Property
		
		''' <summary>
		''' Property over column 4. Insert and Update assign it from a plain Integer argument, so
		''' rows written through them always hold a non-NULL value here.
		''' </summary>
		<XmlAttribute("IndiceMesRetroativo")> _
		Public Property IndiceMesRetroativo As Integer
			Get
				Dim M_Value As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndiceMesRetroativo)
				If M_Value Is Nothing Then
		Return 0
		Else
		Return M_Value
		End If
			End Get
		    Set
				SetColumnValue(Columns.IndiceMesRetroativo, value)
            End Set
        End Property  
	  
		''' <summary>
		''' On a freshly constructed object, this reports whatever the constructor's default step
		''' left in the column, before any assignment to IndiceMesRetroativo.
		''' </summary>
		<XmlIgnore()> _
     Public Property IndiceMesRetroativoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndiceMesRetroativo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IndiceMesRetroativo)
            If shouldChangeToNull Then
                SetColumnValue(Columns.IndiceMesRetroativo, Nothing)
            ElseIf value And M_Value Is Nothing Then
                SetColumnValue(Columns.IndiceMesRetroativo, 0)
            End If
        End Set
    End Property
		
		''' <summary>
		''' Double over column 5. NULL reads as 0, so summing VencRecebidoMesRetroativo over several
		''' rows counts unset rows as 0 rather than skipping them.
		''' </summary>
		<XmlAttribute("VencRecebidoMesRetroativo")> _
		Public Property VencRecebidoMesRetroativo As Double
			Get
				Dim M_Value As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencRecebidoMesRetroativo)
				If M_Value Is Nothing Then
		Return 0
		Else
		' The stored Double is returned as it is, with no rounding applied.
		Return M_Value
		End If
			End Get
		    Set
				SetColumnValue(Columns.VencRecebidoMesRetroativo, value)
            End Set
        End Property  
	  
		<XmlIgnore()> _
     Public Property VencRecebidoMesRetroativoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.VencRecebidoMesRetroativo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            ' True on a NULL column stores 0, after which VencRecebidoMesRetroativo reads 0 and
            ' this property reads True. True on a column holding 12.75 leaves 12.75 in place.
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencRecebidoMesRetroativo)
            If shouldChangeToNull Then
                SetColumnValue(Columns.VencRecebidoMesRetroativo, Nothing)
            ElseIf value And M_Value Is Nothing Then
                SetColumnValue(Columns.VencRecebidoMesRetroativo, 0)
            End If
        End Set
    End Property
		
		''' <summary>
		''' Property over column 6, with the same mapping as VencRecebidoMesRetroativo. For example,
		''' rows holding NULL and 250.5 read as 0 and 250.5, and ValorRetroativoHasValue returns
		''' False and True for them.
		''' </summary>
		<XmlAttribute("ValorRetroativo")> _
		Public Property ValorRetroativo As Double
			Get
				Dim M_Value As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorRetroativo)
				If M_Value Is Nothing Then
		Return 0
		Else
		Return M_Value
		End If
			End Get
		    Set
				SetColumnValue(Columns.ValorRetroativo, value)
            End Set
        End Property  
	  
		<XmlIgnore()> _
     Public Property ValorRetroativoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorRetroativo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorRetroativo)
            ' Setting False here discards any stored amount; reading ValorRetroativo afterwards
            ' gives 0.
            If shouldChangeToNull Then
                SetColumnValue(Columns.ValorRetroativo, Nothing)
            ElseIf value And M_Value Is Nothing Then
                SetColumnValue(Columns.ValorRetroativo, 0)
            End If
        End Set
    End Property
		
		''' <summary>
		''' Boolean flag over column 7. NULL reads as False, so a test such as If model.SubFerias
		''' treats an unset flag exactly like a stored False.
		''' </summary>
		<XmlAttribute("SubFerias")> _
		Public Property SubFerias As Boolean
			Get
				Dim M_Value As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SubFerias)
				If M_Value Is Nothing Then
		Return False
		Else
		Return M_Value
		End If
			End Get
		    Set
				SetColumnValue(Columns.SubFerias, value)
            End Set
        End Property  
	  
		<XmlIgnore()> _
     Public Property SubFeriasHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SubFerias) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SubFerias)
            If shouldChangeToNull Then
                SetColumnValue(Columns.SubFerias, Nothing)
            ElseIf value And M_Value Is Nothing Then
                ' For Boolean columns, the placeholder written when a NULL is switched to a value
                ' is False, matching what the getter shows for NULL.
                SetColumnValue(Columns.SubFerias, False)
            End If
        End Set
    End Property
		
		''' <summary>
		''' Flag over column 8, with the same NULL-as-False reading. It is set independently of
		''' SubFerias, and nothing here prevents both from being True.
		''' </summary>
		<XmlAttribute("SubNatal")> _
		Public Property SubNatal As Boolean
			Get
				Dim M_Value As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SubNatal)
				If M_Value Is Nothing Then
		Return False
		Else
		Return M_Value
		End If
			End Get
		    Set
				SetColumnValue(Columns.SubNatal, value)
            End Set
        End Property  
	  
		<XmlIgnore()> _
     Public Property SubNatalHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SubNatal) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.SubNatal)
            If shouldChangeToNull Then
                SetColumnValue(Columns.SubNatal, Nothing)
            ElseIf value And M_Value Is Nothing Then
                SetColumnValue(Columns.SubNatal, False)
            End If
        End Set
    End Property
		
		''' <summary>
		''' Flag over column 9. Insert and Update take a plain Boolean for it, so a row written
		''' through them always holds True or False here, never NULL.
		''' </summary>
		<XmlAttribute("RegistoManual")> _
		Public Property RegistoManual As Boolean
			Get
				Dim M_Value As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RegistoManual)
				If M_Value Is Nothing Then
		Return False
		Else
		Return M_Value
		End If
			End Get
		    Set
				SetColumnValue(Columns.RegistoManual, value)
            End Set
        End Property  
	  
		<XmlIgnore()> _
     Public Property RegistoManualHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RegistoManual) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RegistoManual)
            If shouldChangeToNull Then
                SetColumnValue(Columns.RegistoManual, Nothing)
            ElseIf value And M_Value Is Nothing Then
                SetColumnValue(Columns.RegistoManual, False)
            End If
        End Set
    End Property
		
		''' <summary>
		''' Flag over column 10. Storing NULL after it has held a value needs
		''' AlteracaoManualHasValue = False, because assigning False stores a real False.
		''' </summary>
		<XmlAttribute("AlteracaoManual")> _
		Public Property AlteracaoManual As Boolean
			Get
				Dim M_Value As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AlteracaoManual)
				If M_Value Is Nothing Then
		Return False
		Else
		Return M_Value
		End If
			End Get
		    Set
				SetColumnValue(Columns.AlteracaoManual, value)
            End Set
        End Property  
	  
		<XmlIgnore()> _
     Public Property AlteracaoManualHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AlteracaoManual) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AlteracaoManual)
            If shouldChangeToNull Then
                SetColumnValue(Columns.AlteracaoManual, Nothing)
            ElseIf value And M_Value Is Nothing Then
                SetColumnValue(Columns.AlteracaoManual, False)
            End If
        End Set
    End Property
		
		''' <summary>
		''' Double over column 11; NULL reads as 0.
		''' </summary>
		<XmlAttribute("VencimentoBaseAtual")> _
		Public Property VencimentoBaseAtual As Double
			Get
				Dim M_Value As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBaseAtual)
				If M_Value Is Nothing Then
		Return 0
		Else
		Return M_Value
		End If
			End Get
		    Set
				SetColumnValue(Columns.VencimentoBaseAtual, value)
            End Set
        End Property  
	  
		<XmlIgnore()> _
     Public Property VencimentoBaseAtualHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBaseAtual) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBaseAtual)
            If shouldChangeToNull Then
                SetColumnValue(Columns.VencimentoBaseAtual, Nothing)
            ElseIf value And M_Value Is Nothing Then
                SetColumnValue(Columns.VencimentoBaseAtual, 0)
            End If
        End Set
    End Property
		
		''' <summary>
		''' Double over column 12, so values with a fraction, such as 15.5, are kept as given; NULL
		''' reads as 0.
		''' </summary>
		<XmlAttribute("NumeroDiasVenc")> _
		Public Property NumeroDiasVenc As Double
			Get
				Dim M_Value As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumeroDiasVenc)
				If M_Value Is Nothing Then
		Return 0
		Else
		Return M_Value
		End If
			End Get
		    Set
				SetColumnValue(Columns.NumeroDiasVenc, value)
            End Set
        End Property  
	  
		<XmlIgnore()> _
     Public Property NumeroDiasVencHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.NumeroDiasVenc) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumeroDiasVenc)
            If shouldChangeToNull Then
                SetColumnValue(Columns.NumeroDiasVenc, Nothing)
            ElseIf value And M_Value Is Nothing Then
                SetColumnValue(Columns.NumeroDiasVenc, 0)
            End If
        End Set
    End Property
		
		''' <summary>
		''' Double over column 13; NULL reads as 0, the same as a stored 0.
		''' </summary>
		<XmlAttribute("NumDiasGreve")> _
		Public Property NumDiasGreve As Double
			Get
				Dim M_Value As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumDiasGreve)
				If M_Value Is Nothing Then
		Return 0
		Else
		Return M_Value
		End If
			End Get
		    Set
				SetColumnValue(Columns.NumDiasGreve, value)
            End Set
        End Property  
	  
		<XmlIgnore()> _
     Public Property NumDiasGreveHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.NumDiasGreve) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumDiasGreve)
            If shouldChangeToNull Then
                SetColumnValue(Columns.NumDiasGreve, Nothing)
            ElseIf value And M_Value Is Nothing Then
                SetColumnValue(Columns.NumDiasGreve, 0)
            End If
        End Set
    End Property
		
		''' <summary>
		''' Double over column 14; NULL reads as 0, and NumTemposHorasGreveHasValue reports whether
		''' a value is actually stored.
		''' </summary>
		<XmlAttribute("NumTemposHorasGreve")> _
		Public Property NumTemposHorasGreve As Double
			Get
				Dim M_Value As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumTemposHorasGreve)
				If M_Value Is Nothing Then
		Return 0
		Else
		Return M_Value
		End If
			End Get
		    Set
				SetColumnValue(Columns.NumTemposHorasGreve, value)
            End Set
        End Property  
	  
		<XmlIgnore()> _
     Public Property NumTemposHorasGreveHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.NumTemposHorasGreve) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumTemposHorasGreve)
            If shouldChangeToNull Then
                SetColumnValue(Columns.NumTemposHorasGreve, Nothing)
            ElseIf value And M_Value Is Nothing Then
                SetColumnValue(Columns.NumTemposHorasGreve, 0)
            End If
        End Set
    End Property
		
		''' <summary>
		''' Flag over column 15; NULL reads as False.
		''' </summary>
		<XmlAttribute("MudouSSCGA")> _
		Public Property MudouSSCGA As Boolean
			Get
				Dim M_Value As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MudouSSCGA)
				If M_Value Is Nothing Then
		Return False
		Else
		Return M_Value
		End If
			End Get
		    Set
				SetColumnValue(Columns.MudouSSCGA, value)
            End Set
        End Property  
	  
		<XmlIgnore()> _
     Public Property MudouSSCGAHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MudouSSCGA) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.MudouSSCGA)
            If shouldChangeToNull Then
                SetColumnValue(Columns.MudouSSCGA, Nothing)
            ElseIf value And M_Value Is Nothing Then
                SetColumnValue(Columns.MudouSSCGA, False)
            End If
        End Set
    End Property
		
		''' <summary>
		''' Flag over column 16, the last data column before the audit pairs; NULL reads as False.
		''' </summary>
		<XmlAttribute("HorarioIncompleto")> _
		Public Property HorarioIncompleto As Boolean
			Get
				Dim M_Value As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.HorarioIncompleto)
				If M_Value Is Nothing Then
		Return False
		Else
		Return M_Value
		End If
			End Get
		    Set
				SetColumnValue(Columns.HorarioIncompleto, value)
            End Set
        End Property  
	  
		<XmlIgnore()> _
     Public Property HorarioIncompletoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.HorarioIncompleto) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.HorarioIncompleto)
            If shouldChangeToNull Then
                SetColumnValue(Columns.HorarioIncompleto, Nothing)
            ElseIf value And M_Value Is Nothing Then
                SetColumnValue(Columns.HorarioIncompleto, False)
            End If
        End Set
    End Property
		
		''' <summary>
		''' DateTime over column 17, where NULL reads as 1 January 1900. Writing that value back
		''' through this setter stores the date itself. Copying CreatedOn from one object to another
		''' therefore turns a NULL into a stored 1900-01-01 unless CreatedOnHasValue is checked
		''' first.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				Dim M_Value As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				If M_Value Is Nothing Then
		Return new DateTime(1900,1,1)
		Else
		Return M_Value
		End If
			End Get
		    Set
				SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property  
	  
		<XmlIgnore()> _
     Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If shouldChangeToNull Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And M_Value Is Nothing Then
                ' The placeholder written when a NULL date is switched to having a value is the
                ' same 1 January 1900 that the getter shows for NULL.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
		
		''' <summary>
		''' String columns have no HasValue companion. The getter returns the stored value with no
		''' placeholder substituted, so callers handle an unset name themselves.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
		    Set
				' No length check happens here; the schema declares at most 250 characters for
				' this column.
				SetColumnValue(Columns.CreatedBy, Value)
            End Set
        End Property
		
		''' <summary>
		''' DateTime over column 19, using the same 1 January 1900 placeholder for NULL as
		''' CreatedOn.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				Dim M_Value As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				If M_Value Is Nothing Then
		Return new DateTime(1900,1,1)
		Else
		Return M_Value
		End If
			End Get
		    Set
				SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property  
	  
		<XmlIgnore()> _
     Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If shouldChangeToNull Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And M_Value Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
		
		''' <summary>
		''' String over column 20; like CreatedBy, it returns the stored value with no substitute.
		''' </summary>
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
		    Set
				SetColumnValue(Columns.ModifiedBy, Value)
            End Set
        End Property
		
		''' <summary>
		''' DateTime over column 21. Because NULL reads as 1 January 1900, a comparison such as
		''' DeletedOn &gt; someDate is False for rows holding NULL. DeletedOnHasValue is the direct
		''' test for whether a date is stored.
		''' </summary>
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As DateTime
			Get
				Dim M_Value As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
				If M_Value Is Nothing Then
		Return new DateTime(1900,1,1)
		Else
		Return M_Value
		End If
			End Get
		    Set
				SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property  
	  
		<XmlIgnore()> _
     Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim shouldChangeToNull As Boolean = Not value
            Dim M_Value As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
            If shouldChangeToNull Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And M_Value Is Nothing Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
		
		''' <summary>
		''' String over column 22, the last column in the schema.
		''' </summary>
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
		    Set
				SetColumnValue(Columns.DeletedBy, Value)
            End Set
        End Property
		
		#End Region
		
		
		#Region "Active Record Insert, Update, Save methods"
		''' <summary>
		''' Inserts a record
		''' </summary>		
		Public Shared Sub Insert( _
		varFk_VencimentoBase As Integer, _
		varAnoDoRetroativo As Integer, _
		varMesDoRetroativo As Integer, _
		varIndiceMesRetroativo As Integer, _
		varVencRecebidoMesRetroativo As Double, _
		varValorRetroativo As Double, _
		varSubFerias As Boolean, _
		varSubNatal As Boolean, _
		varRegistoManual As Boolean, _
		varAlteracaoManual As Boolean, _
		varVencimentoBaseAtual As Double, _
		varNumeroDiasVenc As Double, _
		varNumDiasGreve As Double, _
		varNumTemposHorasGreve As Double, _
		varMudouSSCGA As Boolean, _
		varHorarioIncompleto As Boolean, _
		varCreatedOn As DateTime, _
		varCreatedBy As String, _
		varModifiedOn As DateTime, _
		varModifiedBy As String, _
		varDeletedOn As DateTime, _
		varDeletedBy As String)
			' Built with the parameterless constructor, which marks the object new, so Save
			' inserts a row and the database assigns the key. Every argument has a non-nullable
			' type and every column is assigned. No column can be left NULL this way: DeletedOn
			' must be given a date, and passing 1 January 1900 stores that date rather than NULL.
			Dim model As New VencimentosBaseRetroactivosAA()
			model.Fk_VencimentoBase = varFk_VencimentoBase
			model.AnoDoRetroativo = varAnoDoRetroativo
			model.MesDoRetroativo = varMesDoRetroativo
			model.IndiceMesRetroativo = varIndiceMesRetroativo
			model.VencRecebidoMesRetroativo = varVencRecebidoMesRetroativo
			model.ValorRetroativo = varValorRetroativo
			model.SubFerias = varSubFerias
			model.SubNatal = varSubNatal
			model.RegistoManual = varRegistoManual
			model.AlteracaoManual = varAlteracaoManual
			model.VencimentoBaseAtual = varVencimentoBaseAtual
			model.NumeroDiasVenc = varNumeroDiasVenc
			model.NumDiasGreve = varNumDiasGreve
			model.NumTemposHorasGreve = varNumTemposHorasGreve
			model.MudouSSCGA = varMudouSSCGA
			model.HorarioIncompleto = varHorarioIncompleto
			model.CreatedOn = varCreatedOn
			model.CreatedBy = varCreatedBy
			model.ModifiedOn = varModifiedOn
			model.ModifiedBy = varModifiedBy
			model.DeletedOn = varDeletedOn
			model.DeletedBy = varDeletedBy
		' The saving user name comes from the web request when one exists and from the current
		' thread's principal otherwise. Save receives that name as its only argument.
		If System.Web.HttpContext.Current IsNot Nothing Then
		model.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
		model.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
		
		''' <summary>
		''' Updates a record
		''' </summary>
		Public Shared Sub Update( _
		varPk_VencimentoBaseRetroativoAA As Integer, _
		varFk_VencimentoBase As Integer, _
		varAnoDoRetroativo As Integer, _
		varMesDoRetroativo As Integer, _
		varIndiceMesRetroativo As Integer, _
		varVencRecebidoMesRetroativo As Double, _
		varValorRetroativo As Double, _
		varSubFerias As Boolean, _
		varSubNatal As Boolean, _
		varRegistoManual As Boolean, _
		varAlteracaoManual As Boolean, _
		varVencimentoBaseAtual As Double, _
		varNumeroDiasVenc As Double, _
		varNumDiasGreve As Double, _
		varNumTemposHorasGreve As Double, _
		varMudouSSCGA As Boolean, _
		varHorarioIncompleto As Boolean, _
		varCreatedOn As DateTime, _
		varCreatedBy As String, _
		varModifiedOn As DateTime, _
		varModifiedBy As String, _
		varDeletedOn As DateTime, _
		varDeletedBy As String)
			' Overwrites all twenty-two data columns of the row whose key is
			' varPk_VencimentoBaseRetroativoAA. No current values are read first, so any column
			' that should stay unchanged must be passed its existing value.
			Dim model As New VencimentosBaseRetroactivosAA()
			model.Pk_VencimentoBaseRetroativoAA = varPk_VencimentoBaseRetroativoAA
			model.Fk_VencimentoBase = varFk_VencimentoBase
			model.AnoDoRetroativo = varAnoDoRetroativo
			model.MesDoRetroativo = varMesDoRetroativo
			model.IndiceMesRetroativo = varIndiceMesRetroativo
			model.VencRecebidoMesRetroativo = varVencRecebidoMesRetroativo
			model.ValorRetroativo = varValorRetroativo
			model.SubFerias = varSubFerias
			model.SubNatal = varSubNatal
			model.RegistoManual = varRegistoManual
			model.AlteracaoManual = varAlteracaoManual
			model.VencimentoBaseAtual = varVencimentoBaseAtual
			model.NumeroDiasVenc = varNumeroDiasVenc
			model.NumDiasGreve = varNumDiasGreve
			model.NumTemposHorasGreve = varNumTemposHorasGreve
			model.MudouSSCGA = varMudouSSCGA
			model.HorarioIncompleto = varHorarioIncompleto
			model.CreatedOn = varCreatedOn
			model.CreatedBy = varCreatedBy
			model.ModifiedOn = varModifiedOn
			model.ModifiedBy = varModifiedBy
			model.DeletedOn = varDeletedOn
			model.DeletedBy = varDeletedBy
			' The constructor marked the object new. Clearing IsNew makes Save write to the
			' existing row with the assigned key instead of inserting a second row.
			model.IsNew = False
		' Chooses the user name the same way as Insert: the web request's identity when available,
		' otherwise the thread's.
		If System.Web.HttpContext.Current IsNot Nothing Then
		model.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
		model.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
		#End Region
		
		#Region "Typed Columns"
		
		''' <summary>
		''' Returns the schema column by position. Index 0 is correct only because
		''' PK_VencimentoBaseRetroativoAA is the first column added in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property Pk_VencimentoBaseRetroativoAAColumn() As TableSchema.TableColumn
			Get
				' Reading Schema here may trigger the one-time schema build before the column is
				' returned.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_VencimentoBaseColumn() As TableSchema.TableColumn
			Get
				' Position 1 matches Fk_VencimentoBase, the second column added.
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoDoRetroativoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property MesDoRetroativoColumn() As TableSchema.TableColumn
			Get
				' Position 3 is MesDoRetroativo because it is the fourth column added, after the
				' key, Fk_VencimentoBase and AnoDoRetroativo.
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property IndiceMesRetroativoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property VencRecebidoMesRetroativoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorRetroativoColumn() As TableSchema.TableColumn
			Get
				' Position 6 is ValorRetroativo, the seventh column added.
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property SubFeriasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property SubNatalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property AlteracaoManualColumn() As TableSchema.TableColumn
			Get
				' Position 10 is AlteracaoManual, the last of the four flags added after the two
				' amounts.
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property VencimentoBaseAtualColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumeroDiasVencColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumDiasGreveColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumTemposHorasGreveColumn() As TableSchema.TableColumn
			Get
				' Position 14 is NumTemposHorasGreve, the last of the Double columns.
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property MudouSSCGAColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property HorarioIncompletoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Position 17 starts the audit columns, beginning with CreatedOn.
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(21)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				' Position 22 is DeletedBy, the final column. Any column added to the schema after
				' it would need a new accessor at position 23.
				Return Schema.Columns(22)
			End Get
		End Property
		
		#End Region
    
    #Region "Columns Struct"
	''' <summary>
	''' Column name strings used by the properties when calling GetColumnValue and SetColumnValue,
	''' and available for building queries. Each value must equal the ColumnName set in
	''' GetTableSchema, not the property name.
	''' </summary>
	Public Structure Columns	
		Dim x As Integer
        ''' <summary>
        ''' The value uses the upper-case PK_ prefix of the database column, while the member name
        ''' and the XML attribute use Pk_. The string, not the member name, is what reaches the
        ''' column lookup.
        ''' </summary>
        Public Shared Pk_VencimentoBaseRetroativoAA As String = "PK_VencimentoBaseRetroativoAA"
		 Public Shared Fk_VencimentoBase As String = "Fk_VencimentoBase"
		 Public Shared AnoDoRetroativo As String = "AnoDoRetroativo"
		 Public Shared MesDoRetroativo As String = "MesDoRetroativo"
		 Public Shared IndiceMesRetroativo As String = "IndiceMesRetroativo"
		 Public Shared VencRecebidoMesRetroativo As String = "VencRecebidoMesRetroativo"
		 Public Shared ValorRetroativo As String = "ValorRetroativo"
		 Public Shared SubFerias As String = "SubFerias"
		 Public Shared SubNatal As String = "SubNatal"
		 Public Shared RegistoManual As String = "RegistoManual"
		 Public Shared AlteracaoManual As String = "AlteracaoManual"
		 Public Shared VencimentoBaseAtual As String = "VencimentoBaseAtual"
		 Public Shared NumeroDiasVenc As String = "NumeroDiasVenc"
		 Public Shared NumDiasGreve As String = "NumDiasGreve"
		 Public Shared NumTemposHorasGreve As String = "NumTemposHorasGreve"
		 Public Shared MudouSSCGA As String = "MudouSSCGA"
		 Public Shared HorarioIncompleto As String = "HorarioIncompleto"
		 Public Shared CreatedOn As String = "CreatedOn"
		 Public Shared CreatedBy As String = "CreatedBy"
		 Public Shared ModifiedOn As String = "ModifiedOn"
		 Public Shared ModifiedBy As String = "ModifiedBy"
		 Public Shared DeletedOn As String = "DeletedOn"
		 Public Shared DeletedBy As String = "DeletedBy"
		
    End Structure
	#End Region
	
	End Class
#End Region
    
End Namespace
#End Region
