' Maps rows of the VencimentosBaseRetroAltPosRemun table to a SubSonic ActiveRecord object, using
' a static column schema that is built on first use and registered with a named data provider.
' Every constructor first makes sure the schema exists. It then either marks the object new, with
' in-code or database defaults, or loads an existing row by key or by a column match. Typed
' properties read and write values through the string keys in the Columns structure: database NULL
' reads as 0, False or a fixed placeholder date, and paired HasValue properties expose and control
' whether a column is NULL. The shared Insert and Update methods fill every column from their
' arguments and save under the current web or thread user name. The typed column accessors return
' schema columns by their position in the build order.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
    '''<summary>
    ''' ActiveRecord class which wraps the VencimentosBaseRetroAltPosRemun table.
    '''</summary>
    <Serializable()> _
    Public Class VencimentosBaseRetroAltPosRemun
        Inherits ActiveRecord(Of VencimentosBaseRetroAltPosRemun)
    
#Region ".ctors and Default Settings"
    
        ''' <summary>
        ''' Creates an unsaved record. The schema is built first so the column list exists before
        ''' defaults are applied. SetDefaults then supplies the in-code defaults, and MarkNew flags
        ''' the object so a later Save inserts a row instead of updating one.
        ''' </summary>
        Public Sub New()
            Me.SetSQLProps()
            Me.InitSetDefaults()
            MarkNew()
        End Sub
    
        ''' <summary>
        ''' Creates an unsaved record. When useDatabaseDefaults is True, ForceDefaults is applied.
        ''' When it is False, no defaults are applied at all, because this path never calls
        ''' InitSetDefaults, unlike the other three constructors.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            Me.SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub
    
        ''' <summary>
        ''' Single wrapper around the base SetDefaults. The parameterless, key and column-value
        ''' constructors all call it, so they apply defaults the same way before marking the object
        ''' new or loading a row.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub
    
        ''' <summary>
        ''' Loads the row whose primary key equals keyID, after building the schema and applying
        ''' defaults. MarkNew is not called here, so the object's new-or-existing state is left to
        ''' LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub
    
        ''' <summary>
        ''' Loads through LoadByParam the row where columnName equals columnValue. Passing one of
        ''' the strings from the Columns structure keeps columnName identical to a ColumnName
        ''' declared in GetTableSchema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName,columnValue)
        End Sub
        
        ''' <summary>
        ''' Shared entry point for schema setup, called by every constructor and by the Schema
        ''' property. Repeat calls do no work once IsSchemaInitialized reports True, because
        ''' GetTableSchema then skips its whole body.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
        
#End Region
        
#Region "Schema Accessor"

        ''' <summary>
        ''' Builds the schema on first access, so shared members such as CreateQuery and the typed
        ''' column accessors work before any instance exists. Later reads return the cached
        ''' BaseSchema.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' A Nothing BaseSchema means no constructor or shared member has built the schema
                ' yet in this process.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property
        
        ''' <summary>
        ''' Builds the column list once, in a fixed order that the typed column accessors at the end
        ''' of the class depend on. Each column's position in Columns is the index those accessors
        ''' read, so inserting a column here shifts every later index by one.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' The whole build, including provider registration, sits inside this check, so a
            ' second call neither duplicates columns nor registers the table again.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("VencimentosBaseRetroAltPosRemun", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                ' Sets the owning database schema name that goes with the table name.
                schemaTable.SchemaName = "dbo"
                'columns
                
                Dim colvarPkVencimentoBaseRetroAlPosRemun As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' Index 0. It is the only column that is non-nullable, a primary key and
                ' auto-increment, so the database assigns its value on insert. That is why its
                ' property reads a plain Integer and has no HasValue companion.
                colvarPkVencimentoBaseRetroAlPosRemun.ColumnName = "PK_VencimentoBaseRetroAlPosRemun"
                colvarPkVencimentoBaseRetroAlPosRemun.DataType = DbType.Int32
                colvarPkVencimentoBaseRetroAlPosRemun.MaxLength = 0
                colvarPkVencimentoBaseRetroAlPosRemun.AutoIncrement = true
                colvarPkVencimentoBaseRetroAlPosRemun.IsNullable = false
                colvarPkVencimentoBaseRetroAlPosRemun.IsPrimaryKey = true
                colvarPkVencimentoBaseRetroAlPosRemun.IsForeignKey = false
                colvarPkVencimentoBaseRetroAlPosRemun.IsReadOnly = false
                
                ' Each Add appends to the end of the collection, so this call order fixes the
                ' indexes used by the typed accessors.
                schemaTable.Columns.Add(colvarPkVencimentoBaseRetroAlPosRemun)
                
                Dim colvarFk_VencimentoBase As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' Index 1. IsForeignKey is False, so this schema describes no relationship for the
                ' column. NULL is allowed, and the Fk_VencimentoBase property reads a NULL as 0.
                colvarFk_VencimentoBase.ColumnName = "Fk_VencimentoBase"
                colvarFk_VencimentoBase.DataType = DbType.Int32
                colvarFk_VencimentoBase.MaxLength = 0
                colvarFk_VencimentoBase.AutoIncrement = false
                colvarFk_VencimentoBase.IsNullable = true
                colvarFk_VencimentoBase.IsPrimaryKey = false
                colvarFk_VencimentoBase.IsForeignKey = false
                colvarFk_VencimentoBase.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarFk_VencimentoBase)
                
                Dim colvarAnoDoRetroativo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' Indexes 2 to 4 are nullable Int32 columns. MaxLength 0 is used for every
                ' non-string column in this schema.
                colvarAnoDoRetroativo.ColumnName = "AnoDoRetroativo"
                colvarAnoDoRetroativo.DataType = DbType.Int32
                colvarAnoDoRetroativo.MaxLength = 0
                colvarAnoDoRetroativo.AutoIncrement = false
                colvarAnoDoRetroativo.IsNullable = true
                colvarAnoDoRetroativo.IsPrimaryKey = false
                colvarAnoDoRetroativo.IsForeignKey = false
                colvarAnoDoRetroativo.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarAnoDoRetroativo)
                
                Dim colvarMesDoRetroativo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarMesDoRetroativo.ColumnName = "MesDoRetroativo"
                colvarMesDoRetroativo.DataType = DbType.Int32
                colvarMesDoRetroativo.MaxLength = 0
                colvarMesDoRetroativo.AutoIncrement = false
                colvarMesDoRetroativo.IsNullable = true
                colvarMesDoRetroativo.IsPrimaryKey = false
                colvarMesDoRetroativo.IsForeignKey = false
                colvarMesDoRetroativo.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarMesDoRetroativo)
                
                Dim colvarIndiceMesRetroativo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarIndiceMesRetroativo.ColumnName = "IndiceMesRetroativo"
                colvarIndiceMesRetroativo.DataType = DbType.Int32
                colvarIndiceMesRetroativo.MaxLength = 0
                colvarIndiceMesRetroativo.AutoIncrement = false
                colvarIndiceMesRetroativo.IsNullable = true
                colvarIndiceMesRetroativo.IsPrimaryKey = false
                colvarIndiceMesRetroativo.IsForeignKey = false
                colvarIndiceMesRetroativo.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarIndiceMesRetroativo)
                
                Dim colvarVencRecebidoMesRetroativo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarVencRecebidoMesRetroativo.ColumnName = "VencRecebidoMesRetroativo"
                ' Indexes 5 and 6 are stored as DbType.Double, so their properties use Double and
                ' values follow binary floating-point rounding rather than exact decimal
                ' arithmetic.
                colvarVencRecebidoMesRetroativo.DataType = DbType.Double
                colvarVencRecebidoMesRetroativo.MaxLength = 0
                colvarVencRecebidoMesRetroativo.AutoIncrement = false
                colvarVencRecebidoMesRetroativo.IsNullable = true
                colvarVencRecebidoMesRetroativo.IsPrimaryKey = false
                colvarVencRecebidoMesRetroativo.IsForeignKey = false
                colvarVencRecebidoMesRetroativo.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarVencRecebidoMesRetroativo)
                
                Dim colvarValorRetroativo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarValorRetroativo.ColumnName = "ValorRetroativo"
                colvarValorRetroativo.DataType = DbType.Double
                colvarValorRetroativo.MaxLength = 0
                colvarValorRetroativo.AutoIncrement = false
                colvarValorRetroativo.IsNullable = true
                colvarValorRetroativo.IsPrimaryKey = false
                colvarValorRetroativo.IsForeignKey = false
                colvarValorRetroativo.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarValorRetroativo)
                
                Dim colvarSubFerias As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSubFerias.ColumnName = "SubFerias"
                ' Indexes 7 to 10 are nullable Boolean columns. Their properties read NULL as
                ' False.
                colvarSubFerias.DataType = DbType.Boolean
                colvarSubFerias.MaxLength = 0
                colvarSubFerias.AutoIncrement = false
                colvarSubFerias.IsNullable = true
                colvarSubFerias.IsPrimaryKey = false
                colvarSubFerias.IsForeignKey = false
                colvarSubFerias.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarSubFerias)
                
                Dim colvarSubNatal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSubNatal.ColumnName = "SubNatal"
                colvarSubNatal.DataType = DbType.Boolean
                colvarSubNatal.MaxLength = 0
                colvarSubNatal.AutoIncrement = false
                colvarSubNatal.IsNullable = true
                colvarSubNatal.IsPrimaryKey = false
                colvarSubNatal.IsForeignKey = false
                colvarSubNatal.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarSubNatal)
                
                Dim colvarRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarRegistoManual.ColumnName = "RegistoManual"
                colvarRegistoManual.DataType = DbType.Boolean
                colvarRegistoManual.MaxLength = 0
                colvarRegistoManual.AutoIncrement = false
                colvarRegistoManual.IsNullable = true
                colvarRegistoManual.IsPrimaryKey = false
                colvarRegistoManual.IsForeignKey = false
                colvarRegistoManual.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarRegistoManual)
                
                Dim colvarAlteracaoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAlteracaoManual.ColumnName = "AlteracaoManual"
                colvarAlteracaoManual.DataType = DbType.Boolean
                colvarAlteracaoManual.MaxLength = 0
                colvarAlteracaoManual.AutoIncrement = false
                colvarAlteracaoManual.IsNullable = true
                colvarAlteracaoManual.IsPrimaryKey = false
                colvarAlteracaoManual.IsForeignKey = false
                colvarAlteracaoManual.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarAlteracaoManual)
                
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' Indexes 11 to 16 are audit columns, alternating DateTime and AnsiString in
                ' created, modified, deleted order.
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = false
                colvarCreatedOn.IsNullable = true
                colvarCreatedOn.IsPrimaryKey = false
                colvarCreatedOn.IsForeignKey = false
                colvarCreatedOn.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarCreatedOn)
                
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                ' The three user-name columns are declared with a MaxLength of 250. Every other
                ' column in the schema uses 0.
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = false
                colvarCreatedBy.IsNullable = true
                colvarCreatedBy.IsPrimaryKey = false
                colvarCreatedBy.IsForeignKey = false
                colvarCreatedBy.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarCreatedBy)
                
                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = false
                colvarModifiedOn.IsNullable = true
                colvarModifiedOn.IsPrimaryKey = false
                colvarModifiedOn.IsForeignKey = false
                colvarModifiedOn.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarModifiedOn)
                
                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = false
                colvarModifiedBy.IsNullable = true
                colvarModifiedBy.IsPrimaryKey = false
                colvarModifiedBy.IsForeignKey = false
                colvarModifiedBy.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarModifiedBy)
                
                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = false
                colvarDeletedOn.IsNullable = true
                colvarDeletedOn.IsPrimaryKey = false
                colvarDeletedOn.IsForeignKey = false
                colvarDeletedOn.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarDeletedOn)
                
                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = false
                colvarDeletedBy.IsNullable = true
                colvarDeletedBy.IsPrimaryKey = false
                colvarDeletedBy.IsForeignKey = false
                colvarDeletedBy.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarDeletedBy)
                
                Dim colvarAnosAnteriores As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAnosAnteriores.ColumnName = "AnosAnteriores"
                ' Index 17, a nullable Boolean.
                colvarAnosAnteriores.DataType = DbType.Boolean
                colvarAnosAnteriores.MaxLength = 0
                colvarAnosAnteriores.AutoIncrement = false
                colvarAnosAnteriores.IsNullable = true
                colvarAnosAnteriores.IsPrimaryKey = false
                colvarAnosAnteriores.IsForeignKey = false
                colvarAnosAnteriores.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarAnosAnteriores)
                
                Dim colvarVencimentoBaseAtual As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarVencimentoBaseAtual.ColumnName = "VencimentoBaseAtual"
                ' Indexes 18 to 21 are nullable Double columns, so fractional amounts and counts
                ' are kept as given.
                colvarVencimentoBaseAtual.DataType = DbType.Double
                colvarVencimentoBaseAtual.MaxLength = 0
                colvarVencimentoBaseAtual.AutoIncrement = false
                colvarVencimentoBaseAtual.IsNullable = true
                colvarVencimentoBaseAtual.IsPrimaryKey = false
                colvarVencimentoBaseAtual.IsForeignKey = false
                colvarVencimentoBaseAtual.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarVencimentoBaseAtual)
                
                Dim colvarNumeroDiasVenc As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNumeroDiasVenc.ColumnName = "NumeroDiasVenc"
                colvarNumeroDiasVenc.DataType = DbType.Double
                colvarNumeroDiasVenc.MaxLength = 0
                colvarNumeroDiasVenc.AutoIncrement = false
                colvarNumeroDiasVenc.IsNullable = true
                colvarNumeroDiasVenc.IsPrimaryKey = false
                colvarNumeroDiasVenc.IsForeignKey = false
                colvarNumeroDiasVenc.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarNumeroDiasVenc)
                
                Dim colvarNumDiasGreve As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNumDiasGreve.ColumnName = "NumDiasGreve"
                colvarNumDiasGreve.DataType = DbType.Double
                colvarNumDiasGreve.MaxLength = 0
                colvarNumDiasGreve.AutoIncrement = false
                colvarNumDiasGreve.IsNullable = true
                colvarNumDiasGreve.IsPrimaryKey = false
                colvarNumDiasGreve.IsForeignKey = false
                colvarNumDiasGreve.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarNumDiasGreve)
                
                Dim colvarNumTemposHorasGreve As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNumTemposHorasGreve.ColumnName = "NumTemposHorasGreve"
                colvarNumTemposHorasGreve.DataType = DbType.Double
                colvarNumTemposHorasGreve.MaxLength = 0
                colvarNumTemposHorasGreve.AutoIncrement = false
                colvarNumTemposHorasGreve.IsNullable = true
                colvarNumTemposHorasGreve.IsPrimaryKey = false
                colvarNumTemposHorasGreve.IsForeignKey = false
                colvarNumTemposHorasGreve.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarNumTemposHorasGreve)
                
                Dim colvarMudouSSCGA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarMudouSSCGA.ColumnName = "MudouSSCGA"
                ' Indexes 22 and 23 are the last two Boolean columns. HorarioIncompleto at index
                ' 23 is the highest index the typed accessors read.
                colvarMudouSSCGA.DataType = DbType.Boolean
                colvarMudouSSCGA.MaxLength = 0
                colvarMudouSSCGA.AutoIncrement = false
                colvarMudouSSCGA.IsNullable = true
                colvarMudouSSCGA.IsPrimaryKey = false
                colvarMudouSSCGA.IsForeignKey = false
                colvarMudouSSCGA.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarMudouSSCGA)
                
                Dim colvarHorarioIncompleto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarHorarioIncompleto.ColumnName = "HorarioIncompleto"
                colvarHorarioIncompleto.DataType = DbType.Boolean
                colvarHorarioIncompleto.MaxLength = 0
                colvarHorarioIncompleto.AutoIncrement = false
                colvarHorarioIncompleto.IsNullable = true
                colvarHorarioIncompleto.IsPrimaryKey = false
                colvarHorarioIncompleto.IsForeignKey = false
                colvarHorarioIncompleto.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarHorarioIncompleto)
                
                ' BaseSchema is assigned only after all 24 columns are added, so a schema read
                ' through the Schema property is always complete.
                BaseSchema = schemaTable
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("VencimentosBaseRetroAltPosRemun",schemaTable)
            End If
        End Sub
        
#End Region
        
#Region "Query Accessor"
        ''' <summary>
        ''' Returns a SubSonic Query over this table. Going through Schema ensures the schema is
        ''' built and registered even if no record object has been created yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region
        
#Region "Columns Struct"
        ''' <summary>
        ''' Holds the string names used as keys for GetColumnValue and SetColumnValue. Each value is
        ''' written exactly as the matching ColumnName in GetTableSchema. For example, the key
        ''' member is spelled Pk_, but its value keeps the PK_ spelling used in the schema.
        ''' </summary>
        Public Structure Columns
            
            Dim x as Integer
        
            Shared Pk_VencimentoBaseRetroAlPosRemun As String = "PK_VencimentoBaseRetroAlPosRemun"
            Shared Fk_VencimentoBase As String = "Fk_VencimentoBase"
            Shared AnoDoRetroativo As String = "AnoDoRetroativo"
            Shared MesDoRetroativo As String = "MesDoRetroativo"
            Shared IndiceMesRetroativo As String = "IndiceMesRetroativo"
            Shared VencRecebidoMesRetroativo As String = "VencRecebidoMesRetroativo"
            Shared ValorRetroativo As String = "ValorRetroativo"
            Shared SubFerias As String = "SubFerias"
            Shared SubNatal As String = "SubNatal"
            Shared RegistoManual As String = "RegistoManual"
            Shared AlteracaoManual As String = "AlteracaoManual"
            Shared CreatedOn As String = "CreatedOn"
            Shared CreatedBy As String = "CreatedBy"
            Shared ModifiedOn As String = "ModifiedOn"
            Shared ModifiedBy As String = "ModifiedBy"
            Shared DeletedOn As String = "DeletedOn"
            Shared DeletedBy As String = "DeletedBy"
            Shared AnosAnteriores As String = "AnosAnteriores"
            Shared VencimentoBaseAtual As String = "VencimentoBaseAtual"
            Shared NumeroDiasVenc As String = "NumeroDiasVenc"
            Shared NumDiasGreve As String = "NumDiasGreve"
            Shared NumTemposHorasGreve As String = "NumTemposHorasGreve"
            Shared MudouSSCGA As String = "MudouSSCGA"
            Shared HorarioIncompleto As String = "HorarioIncompleto"
        End Structure
        
#End Region

#Region "Properties"
        
        ''' <summary>
        ''' The key is read as a plain Integer with no NULL mapping, because the schema declares it
        ''' non-nullable. Update assigns it so Save addresses an existing row, while Insert leaves
        ''' it to the database's auto-increment.
        ''' </summary>
        <XmlAttribute("Pk_VencimentoBaseRetroAlPosRemun")> _
        Public Property Pk_VencimentoBaseRetroAlPosRemun() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoBaseRetroAlPosRemun)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_VencimentoBaseRetroAlPosRemun, value)
            End Set
        End Property
        
        <XmlAttribute("Fk_VencimentoBase")> _
        Public Property Fk_VencimentoBase() As Integer
            Get
                ' The value is read as Nullable(Of Integer) so that a database NULL can be
                ' detected before it is turned into a plain Integer.
                Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_VencimentoBase)
                ' NULL and a stored 0 both read as 0 here, and only Fk_VencimentoBaseHasValue
                ' tells them apart. Example: if a loaded row holds NULL, this getter returns 0 and
                ' the flag returns False.
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_VencimentoBase, value)
            End Set
        End Property
      
        ''' <summary>
        ''' The getter reports whether the column holds a non-NULL value. Setting False writes NULL.
        ''' Setting True writes 0 only when the column is currently NULL, so an existing value such
        ''' as 7 is kept. XmlIgnore keeps this flag out of XML output, which carries only the value
        ''' attributes.
        ''' </summary>
        <XmlIgnore()> _  
        Public Property Fk_VencimentoBaseHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_VencimentoBase) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    ' Writing Nothing stores NULL, after which the Fk_VencimentoBase getter reads
                    ' 0 again.
                    SetColumnValue(Columns.Fk_VencimentoBase, Nothing)
                  ElseIf value AndAlso Not Fk_VencimentoBaseHasValue Then
                    ' This branch re-reads the getter, and that re-read is what stops an existing
                    ' non-NULL value from being replaced by 0.
                    SetColumnValue(Columns.Fk_VencimentoBase, 0)
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' Uses the same NULL-to-0 mapping as Fk_VencimentoBase. No range check is made, so any
        ''' Integer, including 0 or a negative number, is stored as given.
        ''' </summary>
        <XmlAttribute("AnoDoRetroativo")> _
        Public Property AnoDoRetroativo() As Integer
            Get
                Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoDoRetroativo)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoDoRetroativo, value)
            End Set
        End Property
      
        ''' <summary>
        ''' Example: for a record where the column is NULL, AnoDoRetroativo reads 0 and this flag
        ''' reads False. Setting the flag True stores 0, so the value still reads 0 but the flag now
        ''' reads True.
        ''' </summary>
        <XmlIgnore()> _  
        Public Property AnoDoRetroativoHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.AnoDoRetroativo) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.AnoDoRetroativo, Nothing)
                  ElseIf value AndAlso Not AnoDoRetroativoHasValue Then
                    SetColumnValue(Columns.AnoDoRetroativo, 0)
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' The setter always writes a non-NULL value, so assigning 0 marks the column as present.
        ''' That differs from a NULL, which also reads 0.
        ''' </summary>
        <XmlAttribute("MesDoRetroativo")> _
        Public Property MesDoRetroativo() As Integer
            Get
                Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.MesDoRetroativo)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.MesDoRetroativo, value)
            End Set
        End Property
      
        ''' <summary>
        ''' Setting False after a value has been assigned clears the column back to NULL, so
        ''' MesDoRetroativo reads 0 again and this flag reads False.
        ''' </summary>
        <XmlIgnore()> _  
        Public Property MesDoRetroativoHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.MesDoRetroativo) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.MesDoRetroativo, Nothing)
                  ElseIf value AndAlso Not MesDoRetroativoHasValue Then
                    SetColumnValue(Columns.MesDoRetroativo, 0)
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' Integer column with the same NULL handling. Insert and Update always assign it, so a row
        ''' written through them never has this column NULL.
        ''' </summary>
        <XmlAttribute("IndiceMesRetroativo")> _
        Public Property IndiceMesRetroativo() As Integer
            Get
                Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IndiceMesRetroativo)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.IndiceMesRetroativo, value)
            End Set
        End Property
      
        ''' <summary>
        ''' Setting True on a column that already holds a value, for example 3, leaves that value
        ''' unchanged.
        ''' </summary>
        <XmlIgnore()> _  
        Public Property IndiceMesRetroativoHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.IndiceMesRetroativo) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.IndiceMesRetroativo, Nothing)
                  ElseIf value AndAlso Not IndiceMesRetroativoHasValue Then
                    SetColumnValue(Columns.IndiceMesRetroativo, 0)
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' Double column whose NULL reads as 0. Summing this property over many records therefore
        ''' treats missing values as zero, with no sign of it unless
        ''' VencRecebidoMesRetroativoHasValue is checked.
        ''' </summary>
        <XmlAttribute("VencRecebidoMesRetroativo")> _
        Public Property VencRecebidoMesRetroativo() As Double
            Get
                Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.VencRecebidoMesRetroativo)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.VencRecebidoMesRetroativo, value)
            End Set
        End Property
      
        ''' <summary>
        ''' Works like the Integer flags: it changes only whether the column is NULL and never
        ''' replaces an existing amount.
        ''' </summary>
        <XmlIgnore()> _  
        Public Property VencRecebidoMesRetroativoHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Double))(Columns.VencRecebidoMesRetroativo) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.VencRecebidoMesRetroativo, Nothing)
                  ElseIf value AndAlso Not VencRecebidoMesRetroativoHasValue Then
                    SetColumnValue(Columns.VencRecebidoMesRetroativo, 0)
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' Double column read with NULL as 0. The setter stores the value exactly as passed, with
        ''' no rounding here.
        ''' </summary>
        <XmlAttribute("ValorRetroativo")> _
        Public Property ValorRetroativo() As Double
            Get
                Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRetroativo)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorRetroativo, value)
            End Set
        End Property
      
        ''' <summary>
        ''' Setting False stores NULL, so a previously stored amount is lost, not kept aside.
        ''' </summary>
        <XmlIgnore()> _  
        Public Property ValorRetroativoHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ValorRetroativo) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.ValorRetroativo, Nothing)
                  ElseIf value AndAlso Not ValorRetroativoHasValue Then
                    SetColumnValue(Columns.ValorRetroativo, 0)
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' The database column has three states (NULL, False, True), but this property shows only
        ''' two, because NULL reads as False.
        ''' </summary>
        <XmlAttribute("SubFerias")> _
        Public Property SubFerias() As Boolean
            Get
                Dim c As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.SubFerias)
                If Not c.HasValue Then
                    Return False
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.SubFerias, value)
            End Set
        End Property
      
        ''' <summary>
        ''' To store an explicit False rather than NULL, either assign SubFerias = False or set this
        ''' flag True on a NULL column. Either way the flag reads True afterwards.
        ''' </summary>
        <XmlIgnore()> _  
        Public Property SubFeriasHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.SubFerias) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.SubFerias, Nothing)
                  ElseIf value AndAlso Not SubFeriasHasValue Then
                    SetColumnValue(Columns.SubFerias, False)
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' Same three-to-two collapse as SubFerias: a NULL column and a stored False both read as
        ''' False.
        ''' </summary>
        <XmlAttribute("SubNatal")> _
        Public Property SubNatal() As Boolean
            Get
                Dim c As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.SubNatal)
                If Not c.HasValue Then
                    Return False
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.SubNatal, value)
            End Set
        End Property
      
        ''' <summary>
        ''' Setting True on a NULL column stores False, so SubNatal keeps reading False while this
        ''' flag changes to True.
        ''' </summary>
        <XmlIgnore()> _  
        Public Property SubNatalHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.SubNatal) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.SubNatal, Nothing)
                  ElseIf value AndAlso Not SubNatalHasValue Then
                    SetColumnValue(Columns.SubNatal, False)
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' NULL reads as False. Insert and Update always assign a Boolean, so they never leave this
        ''' column NULL.
        ''' </summary>
        <XmlAttribute("RegistoManual")> _
        Public Property RegistoManual() As Boolean
            Get
                Dim c As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
                If Not c.HasValue Then
                    Return False
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.RegistoManual, value)
            End Set
        End Property
      
        ''' <summary>
        ''' Setting False writes NULL even if True was stored before.
        ''' </summary>
        <XmlIgnore()> _  
        Public Property RegistoManualHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.RegistoManual, Nothing)
                  ElseIf value AndAlso Not RegistoManualHasValue Then
                    SetColumnValue(Columns.RegistoManual, False)
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' Boolean column with NULL read as False, like the other Boolean properties.
        ''' </summary>
        <XmlAttribute("AlteracaoManual")> _
        Public Property AlteracaoManual() As Boolean
            Get
                Dim c As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AlteracaoManual)
                If Not c.HasValue Then
                    Return False
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.AlteracaoManual, value)
            End Set
        End Property
      
        ''' <summary>
        ''' Only the NULL state changes here. An existing True or False is never replaced when the
        ''' flag is set True.
        ''' </summary>
        <XmlIgnore()> _  
        Public Property AlteracaoManualHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.AlteracaoManual) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.AlteracaoManual, Nothing)
                  ElseIf value AndAlso Not AlteracaoManualHasValue Then
                    SetColumnValue(Columns.AlteracaoManual, False)
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' A NULL reads as a fixed placeholder DateTime built in this getter rather than
        ''' DateTime.MinValue. Comparing against MinValue therefore never detects a missing date, so
        ''' check CreatedOnHasValue instead.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    ' The column is read a second time and returned as Nullable(Of DateTime).
                    ' Option Strict Off lets it narrow implicitly to Date, and this cannot meet a
                    ' NULL because the NULL case has already returned.
                    Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
      
        ''' <summary>
        ''' Setting True on a NULL column stores the same placeholder date the getter returns for
        ''' NULL. The getter's result therefore stays the same and only this flag changes.
        ''' </summary>
        <XmlIgnore()> _  
        Public Property CreatedOnHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Date)) (Columns.CreatedOn) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value AndAlso Not CreatedOnHasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' Unlike the other columns, this string column has no NULL mapping and no HasValue
        ''' companion. The value passes straight through GetColumnValue and SetColumnValue.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Same placeholder-date handling as CreatedOn, so a stored date equal to the placeholder
        ''' cannot be told apart from NULL without ModifiedOnHasValue.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As Date
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
      
        ''' <summary>
        ''' Setting False writes NULL. Setting True writes the placeholder date only when the column
        ''' is NULL.
        ''' </summary>
        <XmlIgnore()> _  
        Public Property ModifiedOnHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Date)) (Columns.ModifiedOn) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value AndAlso Not ModifiedOnHasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' Passed through without any NULL mapping. The schema declares a 250-character limit for
        ''' this column.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Reads NULL as the same fixed placeholder date used by CreatedOn and ModifiedOn.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As Date
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property
      
        ''' <summary>
        ''' Reports whether DeletedOn holds a real value, which the DeletedOn getter alone cannot
        ''' show for a NULL column.
        ''' </summary>
        <XmlIgnore()> _  
        Public Property DeletedOnHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Date)) (Columns.DeletedOn) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value AndAlso Not DeletedOnHasValue Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' A plain string pass-through with the same 250-character schema limit as the other
        ''' user-name columns.
        ''' </summary>
        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean column with NULL read as False.
        ''' </summary>
        <XmlAttribute("AnosAnteriores")> _
        Public Property AnosAnteriores() As Boolean
            Get
                Dim c As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AnosAnteriores)
                If Not c.HasValue Then
                    Return False
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.AnosAnteriores, value)
            End Set
        End Property
      
        ''' <summary>
        ''' Setting True stores False only on a NULL column, so an existing True is kept.
        ''' </summary>
        <XmlIgnore()> _  
        Public Property AnosAnterioresHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.AnosAnteriores) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.AnosAnteriores, Nothing)
                  ElseIf value AndAlso Not AnosAnterioresHasValue Then
                    SetColumnValue(Columns.AnosAnteriores, False)
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' Double column with NULL read as 0.
        ''' </summary>
        <XmlAttribute("VencimentoBaseAtual")> _
        Public Property VencimentoBaseAtual() As Double
            Get
                Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.VencimentoBaseAtual)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.VencimentoBaseAtual, value)
            End Set
        End Property
      
        ''' <summary>
        ''' Needed to tell a stored 0 apart from NULL, because the VencimentoBaseAtual getter
        ''' returns 0 for both.
        ''' </summary>
        <XmlIgnore()> _  
        Public Property VencimentoBaseAtualHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Double))(Columns.VencimentoBaseAtual) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.VencimentoBaseAtual, Nothing)
                  ElseIf value AndAlso Not VencimentoBaseAtualHasValue Then
                    SetColumnValue(Columns.VencimentoBaseAtual, 0)
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' Declared Double, so fractional counts such as 0.5 are stored and read back as given. A
        ''' NULL reads as 0.
        ''' </summary>
        <XmlAttribute("NumeroDiasVenc")> _
        Public Property NumeroDiasVenc() As Double
            Get
                Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumeroDiasVenc)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.NumeroDiasVenc, value)
            End Set
        End Property
      
        <XmlIgnore()> _  
        Public Property NumeroDiasVencHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Double))(Columns.NumeroDiasVenc) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.NumeroDiasVenc, Nothing)
                  ElseIf value AndAlso Not NumeroDiasVencHasValue Then
                    SetColumnValue(Columns.NumeroDiasVenc, 0)
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' Double count with NULL read as 0. No check relates it to NumeroDiasVenc, so any value is
        ''' accepted.
        ''' </summary>
        <XmlAttribute("NumDiasGreve")> _
        Public Property NumDiasGreve() As Double
            Get
                Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumDiasGreve)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.NumDiasGreve, value)
            End Set
        End Property
      
        <XmlIgnore()> _  
        Public Property NumDiasGreveHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Double))(Columns.NumDiasGreve) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.NumDiasGreve, Nothing)
                  ElseIf value AndAlso Not NumDiasGreveHasValue Then
                    SetColumnValue(Columns.NumDiasGreve, 0)
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' Double value with NULL read as 0, stored exactly as passed.
        ''' </summary>
        <XmlAttribute("NumTemposHorasGreve")> _
        Public Property NumTemposHorasGreve() As Double
            Get
                Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumTemposHorasGreve)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.NumTemposHorasGreve, value)
            End Set
        End Property
      
        ''' <summary>
        ''' Setting True on a NULL column stores 0. Setting False clears any stored value back to
        ''' NULL.
        ''' </summary>
        <XmlIgnore()> _  
        Public Property NumTemposHorasGreveHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Double))(Columns.NumTemposHorasGreve) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.NumTemposHorasGreve, Nothing)
                  ElseIf value AndAlso Not NumTemposHorasGreveHasValue Then
                    SetColumnValue(Columns.NumTemposHorasGreve, 0)
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' Boolean column with NULL read as False.
        ''' </summary>
        <XmlAttribute("MudouSSCGA")> _
        Public Property MudouSSCGA() As Boolean
            Get
                Dim c As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MudouSSCGA)
                If Not c.HasValue Then
                    Return False
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.MudouSSCGA, value)
            End Set
        End Property
      
        <XmlIgnore()> _  
        Public Property MudouSSCGAHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.MudouSSCGA) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.MudouSSCGA, Nothing)
                  ElseIf value AndAlso Not MudouSSCGAHasValue Then
                    SetColumnValue(Columns.MudouSSCGA, False)
                End If 
            End Set 
        End Property
        
        ''' <summary>
        ''' Boolean column with NULL read as False. It is the last column in the schema, at index
        ''' 23.
        ''' </summary>
        <XmlAttribute("HorarioIncompleto")> _
        Public Property HorarioIncompleto() As Boolean
            Get
                Dim c As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.HorarioIncompleto)
                If Not c.HasValue Then
                    Return False
                Else
                    Return c.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.HorarioIncompleto, value)
            End Set
        End Property
      
        ''' <summary>
        ''' Follows the same rule as every other HasValue flag in this class: False writes NULL, and
        ''' True writes False only when the column is NULL.
        ''' </summary>
        <XmlIgnore()> _  
        Public Property HorarioIncompletoHasValue() As Boolean
            Get
               Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.HorarioIncompleto) Is Nothing 
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.HorarioIncompleto, Nothing)
                  ElseIf value AndAlso Not HorarioIncompletoHasValue Then
                    SetColumnValue(Columns.HorarioIncompleto, False)
                End If 
            End Set 
        End Property
        
#End Region
        
        '''<summary>
        ''' Inserts a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Insert(ByVal varFk_VencimentoBase As Integer,ByVal varAnoDoRetroativo As Integer,ByVal varMesDoRetroativo As Integer,ByVal varIndiceMesRetroativo As Integer,ByVal varVencRecebidoMesRetroativo As Double,ByVal varValorRetroativo As Double,ByVal varSubFerias As Boolean,ByVal varSubNatal As Boolean,ByVal varRegistoManual As Boolean,ByVal varAlteracaoManual As Boolean,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varDeletedOn As DateTime,ByVal varDeletedBy As String,ByVal varAnosAnteriores As Boolean,ByVal varVencimentoBaseAtual As Double,ByVal varNumeroDiasVenc As Double,ByVal varNumDiasGreve As Double,ByVal varNumTemposHorasGreve As Double,ByVal varMudouSSCGA As Boolean,ByVal varHorarioIncompleto As Boolean)
            ' Builds the record through the parameterless constructor, so defaults are applied and
            ' the object is marked new before the arguments overwrite every non-key column.
            Dim item As New VencimentosBaseRetroAltPosRemun()
            ' Every argument has a non-nullable type, so this method can never store NULL. For
            ' example, passing 0 for varFk_VencimentoBase stores 0, not NULL. To keep a nullable
            ' column NULL, use an instance with the HasValue flags instead.
            item.Fk_VencimentoBase = varFk_VencimentoBase
            
            item.AnoDoRetroativo = varAnoDoRetroativo
            
            item.MesDoRetroativo = varMesDoRetroativo
            
            item.IndiceMesRetroativo = varIndiceMesRetroativo
            
            item.VencRecebidoMesRetroativo = varVencRecebidoMesRetroativo
            
            item.ValorRetroativo = varValorRetroativo
            
            item.SubFerias = varSubFerias
            
            item.SubNatal = varSubNatal
            
            item.RegistoManual = varRegistoManual
            
            item.AlteracaoManual = varAlteracaoManual
            
            ' The audit dates and names are taken from the arguments as given. The user name
            ' passed to Save below comes separately from the current context.
            item.CreatedOn = varCreatedOn
            
            item.CreatedBy = varCreatedBy
            
            item.ModifiedOn = varModifiedOn
            
            item.ModifiedBy = varModifiedBy
            
            item.DeletedOn = varDeletedOn
            
            item.DeletedBy = varDeletedBy
            
            item.AnosAnteriores = varAnosAnteriores
            
            item.VencimentoBaseAtual = varVencimentoBaseAtual
            
            item.NumeroDiasVenc = varNumeroDiasVenc
            
            item.NumDiasGreve = varNumDiasGreve
            
            item.NumTemposHorasGreve = varNumTemposHorasGreve
            
            item.MudouSSCGA = varMudouSSCGA
            
            item.HorarioIncompleto = varHorarioIncompleto
            
            ' Chooses the user name handed to Save. Inside an ASP.NET request it is the request
            ' user's name; otherwise it is the current thread principal's name. This lets the same
            ' method run from web pages and from non-web code.
            if (System.Web.HttpContext.Current IsNot Nothing) then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            end if
        End Sub
        
        '''<summary>
        ''' Updates a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Update(ByVal varPk_VencimentoBaseRetroAlPosRemun As Integer,ByVal varFk_VencimentoBase As Integer,ByVal varAnoDoRetroativo As Integer,ByVal varMesDoRetroativo As Integer,ByVal varIndiceMesRetroativo As Integer,ByVal varVencRecebidoMesRetroativo As Double,ByVal varValorRetroativo As Double,ByVal varSubFerias As Boolean,ByVal varSubNatal As Boolean,ByVal varRegistoManual As Boolean,ByVal varAlteracaoManual As Boolean,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varDeletedOn As DateTime,ByVal varDeletedBy As String,ByVal varAnosAnteriores As Boolean,ByVal varVencimentoBaseAtual As Double,ByVal varNumeroDiasVenc As Double,ByVal varNumDiasGreve As Double,ByVal varNumTemposHorasGreve As Double,ByVal varMudouSSCGA As Boolean,ByVal varHorarioIncompleto As Boolean)
            ' Builds a fresh object without reading the database, so every column, not only the
            ' changed ones, is written from the arguments. Any column the caller does not mean to
            ' change must be passed with its current value, or it is overwritten.
            Dim item As New VencimentosBaseRetroAltPosRemun()
            
            ' The key decides which row Save writes, so it must name an existing row of this
            ' table.
            item.Pk_VencimentoBaseRetroAlPosRemun = varPk_VencimentoBaseRetroAlPosRemun
            
            item.Fk_VencimentoBase = varFk_VencimentoBase
            
            item.AnoDoRetroativo = varAnoDoRetroativo
            
            item.MesDoRetroativo = varMesDoRetroativo
            
            item.IndiceMesRetroativo = varIndiceMesRetroativo
            
            item.VencRecebidoMesRetroativo = varVencRecebidoMesRetroativo
            
            item.ValorRetroativo = varValorRetroativo
            
            item.SubFerias = varSubFerias
            
            item.SubNatal = varSubNatal
            
            item.RegistoManual = varRegistoManual
            
            item.AlteracaoManual = varAlteracaoManual
            
            item.CreatedOn = varCreatedOn
            
            item.CreatedBy = varCreatedBy
            
            item.ModifiedOn = varModifiedOn
            
            item.ModifiedBy = varModifiedBy
            
            item.DeletedOn = varDeletedOn
            
            item.DeletedBy = varDeletedBy
            
            item.AnosAnteriores = varAnosAnteriores
            
            item.VencimentoBaseAtual = varVencimentoBaseAtual
            
            item.NumeroDiasVenc = varNumeroDiasVenc
            
            item.NumDiasGreve = varNumDiasGreve
            
            item.NumTemposHorasGreve = varNumTemposHorasGreve
            
            item.MudouSSCGA = varMudouSSCGA
            
            item.HorarioIncompleto = varHorarioIncompleto
            ' The constructor marked the object new. Setting IsNew to False makes Save update the
            ' row with this key instead of inserting a new row.
            item.IsNew = false
            
            ' Uses the same choice of user name as Insert: the web request user when a request is
            ' present, otherwise the thread principal.
            if (System.Web.HttpContext.Current IsNot Nothing) then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            end if
        End Sub
        
#Region "Typed Columns"
        
        ''' <summary>
        ''' Typed accessors return schema columns by position, and each position equals the order of
        ''' the Columns.Add calls in GetTableSchema. For example, index 0 is the primary key because
        ''' it was added first. Reading through Schema builds the schema on first use.
        ''' </summary>
        Public Shared ReadOnly Property Pk_VencimentoBaseRetroAlPosRemunColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_VencimentoBaseColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is Fk_VencimentoBase, the second column added.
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
                ' Index 5 is VencRecebidoMesRetroativo, the sixth column added after the key and
                ' the four Int32 columns.
                Return Schema.Columns(5)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorRetroativoColumn() As TableSchema.TableColumn
            Get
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
                ' Index 10 is AlteracaoManual, the last of the four Boolean columns that start at
                ' index 7.
                Return Schema.Columns(10)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Indexes 11 to 16 are the audit columns, in the same created, modified, deleted
                ' order used in GetTableSchema.
                Return Schema.Columns(11)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property
        
        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property
        
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property
        
        Public Shared ReadOnly Property AnosAnterioresColumn() As TableSchema.TableColumn
            Get
                ' Index 17 is AnosAnteriores, added right after DeletedBy.
                Return Schema.Columns(17)
            End Get
        End Property
        
        Public Shared ReadOnly Property VencimentoBaseAtualColumn() As TableSchema.TableColumn
            Get
                ' Indexes 18 to 21 are the four Double columns, in the order they were added.
                Return Schema.Columns(18)
            End Get
        End Property
        
        Public Shared ReadOnly Property NumeroDiasVencColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property
        
        Public Shared ReadOnly Property NumDiasGreveColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property
        
        Public Shared ReadOnly Property NumTemposHorasGreveColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property
        
        Public Shared ReadOnly Property MudouSSCGAColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property
        
        Public Shared ReadOnly Property HorarioIncompletoColumn() As TableSchema.TableColumn
            Get
                ' Index 23 is the last of the 24 columns, so it is the highest valid index in this
                ' schema.
                Return Schema.Columns(23)
            End Get
        End Property
        
#End Region
    End Class
End Namespace
