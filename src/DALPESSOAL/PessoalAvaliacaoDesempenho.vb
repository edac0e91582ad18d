' Maps rows of the dbo PessoalAvaliacaoDesempenho table to a SubSonic active record. It builds the
' table's column schema in code once and registers it with the SubSonicProviderInovarPessoal data
' provider. Every constructor, the Schema property and CreateQuery go through SetSQLProps first,
' so the shared schema exists before any column value is read or written. Typed properties read
' and write row values by column name through the Columns structure and replace database nulls
' with fixed defaults, while the paired HasValue properties expose and control the null state. The
' shared Insert and Update methods fill every column from their arguments and save under the
' current user's name.
Option Explicit On
Imports SubSonic
Imports System.Xml.Serialization


Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' One instance holds one row. The inherited ActiveRecord base keeps the column values and the
    ''' new-or-loaded state, and this class supplies the schema, the typed accessors over those
    ''' values and the shared save helpers.
    ''' </summary>
    <Serializable()> _
	Public Class PessoalAvaliacaoDesempenho
	    Inherits ActiveRecord(Of PessoalAvaliacaoDesempenho)

#Region " .Ctors "
        ''' <summary>
        ''' Blank record for inserting. The schema is built first, then the base class's SetDefaults
        ''' runs, then MarkNew, so a later Save inserts a row rather than updating one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

	    ''' <summary>
	    ''' Unlike the parameterless constructor, this one never calls SetDefaults. When
	    ''' useDatabaseDefaults is True the base class's ForceDefaults runs instead, and when it is
	    ''' False no defaults are applied before the record is marked new.
	    ''' </summary>
	    Public Sub New(ByVal useDatabaseDefaults As Boolean)
	        SetSQLProps()
	        If useDatabaseDefaults Then
	            ForceDefaults()
	        End If
	        MarkNew()
	    End Sub

	    ''' <summary>
	    ''' Shared default step for the parameterless constructor and both loading constructors, so
	    ''' all three apply defaults the same way.
	    ''' </summary>
	    Private Sub InitSetDefaults()
	        SetDefaults()
	    End Sub
	
		''' <summary>
		''' Loads an existing row by primary key value. Defaults are applied first and LoadByKey
		''' runs last, so loaded values take precedence over defaults. There is no MarkNew call
		''' here, which leaves the new-or-loaded state to the load.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by matching one column against columnValue, in the same order as the key
		''' constructor. Passing one of the Columns strings as columnName keeps the name in step
		''' with the schema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
#End Region	

#Region " Schema and Query Accessor  "

	    ''' <summary>
	    ''' Single initialization entry point used by the constructors and by Schema. GetTableSchema
	    ''' guards against building the schema twice, so calling this repeatedly is harmless.
	    ''' </summary>
	    Protected Shared Sub SetSQLProps()
	        GetTableSchema()
	    End Sub

	    ''' <summary>
	    ''' Lazy accessor that builds the schema if BaseSchema is still empty. CreateQuery and the
	    ''' typed column properties can therefore be used before any instance has been constructed.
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
		''' Builds the column list only while IsSchemaInitialized is false, stores it in BaseSchema
		''' and registers it with the provider. The order of the Add calls fixes each column's
		''' index. The typed column properties below read Schema.Columns at fixed indexes 0 through
		''' 15, so inserting, removing or reordering an Add shifts every later index and makes those
		''' properties return the wrong column.
		''' </summary>
		Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("PessoalAvaliacaoDesempenho", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns

                Dim colvarPk_PessoalAvalDesempenho As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarPk_PessoalAvalDesempenho.ColumnName = "PK_PessoalAvalDesempenho"
                colvarPk_PessoalAvalDesempenho.DataType = DbType.Int32
                colvarPk_PessoalAvalDesempenho.MaxLength = 0
                ' Identity key that is auto-incremented and never null, so the database assigns it
                ' on insert. Insert never sets it, while Update must set it to target the right
                ' row.
                colvarPk_PessoalAvalDesempenho.AutoIncrement = True
                colvarPk_PessoalAvalDesempenho.IsNullable = False
                colvarPk_PessoalAvalDesempenho.IsPrimaryKey = True
                colvarPk_PessoalAvalDesempenho.IsForeignKey = False
                colvarPk_PessoalAvalDesempenho.IsReadOnly = False
                schemaTable.Columns.Add(colvarPk_PessoalAvalDesempenho)

                Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFk_Pessoal.ColumnName = "FK_Pessoal"
                colvarFk_Pessoal.DataType = DbType.Int32
                colvarFk_Pessoal.MaxLength = 0
                colvarFk_Pessoal.AutoIncrement = False
                colvarFk_Pessoal.IsNullable = True
                colvarFk_Pessoal.IsPrimaryKey = False
                ' No foreign-key relation is declared in the schema for this column. It is handled
                ' as a plain nullable integer, with null read back as 0 by its property.
                colvarFk_Pessoal.IsForeignKey = False
                colvarFk_Pessoal.IsReadOnly = False
                schemaTable.Columns.Add(colvarFk_Pessoal)

                Dim colvarAnoLetivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAnoLetivo.ColumnName = "AnoLetivo"
                colvarAnoLetivo.DataType = DbType.Int32
                colvarAnoLetivo.MaxLength = 0
                colvarAnoLetivo.AutoIncrement = False
                colvarAnoLetivo.IsNullable = True
                colvarAnoLetivo.IsPrimaryKey = False
                colvarAnoLetivo.IsForeignKey = False
                colvarAnoLetivo.IsReadOnly = False
                schemaTable.Columns.Add(colvarAnoLetivo)

                Dim colvarDataAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDataAvaliacao.ColumnName = "DataAvaliacao"
                colvarDataAvaliacao.DataType = DbType.DateTime
                colvarDataAvaliacao.MaxLength = 0
                colvarDataAvaliacao.AutoIncrement = False
                colvarDataAvaliacao.IsNullable = True
                colvarDataAvaliacao.IsPrimaryKey = False
                colvarDataAvaliacao.IsForeignKey = False
                colvarDataAvaliacao.IsReadOnly = False
                schemaTable.Columns.Add(colvarDataAvaliacao)

                Dim colvarCodAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCodAvaliacao.ColumnName = "CodAvaliacao"
                ' AnsiString gives a non-Unicode string parameter, and MaxLength 50 is the length
                ' recorded for this column in the schema.
                colvarCodAvaliacao.DataType = DbType.AnsiString
                colvarCodAvaliacao.MaxLength = 50
                colvarCodAvaliacao.AutoIncrement = False
                colvarCodAvaliacao.IsNullable = True
                colvarCodAvaliacao.IsPrimaryKey = False
                colvarCodAvaliacao.IsForeignKey = False
                colvarCodAvaliacao.IsReadOnly = False
                schemaTable.Columns.Add(colvarCodAvaliacao)

                ' The column stays in the schema and is still written by the property, Insert and
                ' Update. Removing it would shift the indexes of every later typed column property
                ' and change the full-row saves.
                Dim colvarAulasObservadas_Unused As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAulasObservadas_Unused.ColumnName = "AulasObservadas_Unused"
                colvarAulasObservadas_Unused.DataType = DbType.Boolean
                colvarAulasObservadas_Unused.MaxLength = 0
                colvarAulasObservadas_Unused.AutoIncrement = False
                colvarAulasObservadas_Unused.IsNullable = True
                colvarAulasObservadas_Unused.IsPrimaryKey = False
                colvarAulasObservadas_Unused.IsForeignKey = False
                colvarAulasObservadas_Unused.IsReadOnly = False
                schemaTable.Columns.Add(colvarAulasObservadas_Unused)

                ' The audit columns CreatedOn through DeletedBy are ordinary nullable columns in
                ' this schema. In this class they are filled from the Insert and Update arguments
                ' like any other column.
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

                ' The recorded limit for this string column is 10 characters, much shorter than
                ' the 250 used for the audit name columns.
                Dim colvarEscalaoAtual As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarEscalaoAtual.ColumnName = "EscalaoAtual"
                colvarEscalaoAtual.DataType = DbType.AnsiString
                colvarEscalaoAtual.MaxLength = 10
                colvarEscalaoAtual.AutoIncrement = False
                colvarEscalaoAtual.IsNullable = True
                colvarEscalaoAtual.IsPrimaryKey = False
                colvarEscalaoAtual.IsForeignKey = False
                colvarEscalaoAtual.IsReadOnly = False
                schemaTable.Columns.Add(colvarEscalaoAtual)

                Dim colvarAvaliacaoQuantitativa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAvaliacaoQuantitativa.ColumnName = "AvaliacaoQuantitativa"
                ' Double-typed score column. Its property reads null as 0, so a real score of 0
                ' and a missing score look the same without AvaliacaoQuantitativaHasValue.
                colvarAvaliacaoQuantitativa.DataType = DbType.Double
                colvarAvaliacaoQuantitativa.MaxLength = 0
                colvarAvaliacaoQuantitativa.AutoIncrement = False
                colvarAvaliacaoQuantitativa.IsNullable = True
                colvarAvaliacaoQuantitativa.IsPrimaryKey = False
                colvarAvaliacaoQuantitativa.IsForeignKey = False
                colvarAvaliacaoQuantitativa.IsReadOnly = False
                schemaTable.Columns.Add(colvarAvaliacaoQuantitativa)

                ' Like the other _Unused column, this one is still read, written and saved as part
                ' of the full row. Its position also fixes index 14 for
                ' MobilizaEscalao_UnusedColumn.
                Dim colvarMobilizaEscalao_Unused As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarMobilizaEscalao_Unused.ColumnName = "MobilizaEscalao_Unused"
                colvarMobilizaEscalao_Unused.DataType = DbType.Int32
                colvarMobilizaEscalao_Unused.MaxLength = 0
                colvarMobilizaEscalao_Unused.AutoIncrement = False
                colvarMobilizaEscalao_Unused.IsNullable = True
                colvarMobilizaEscalao_Unused.IsPrimaryKey = False
                colvarMobilizaEscalao_Unused.IsForeignKey = False
                colvarMobilizaEscalao_Unused.IsReadOnly = False
                schemaTable.Columns.Add(colvarMobilizaEscalao_Unused)

                Dim colvarDataPlanoFormacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDataPlanoFormacao.ColumnName = "DataPlanoFormacao"
                colvarDataPlanoFormacao.DataType = DbType.DateTime
                colvarDataPlanoFormacao.MaxLength = 0
                colvarDataPlanoFormacao.AutoIncrement = False
                colvarDataPlanoFormacao.IsNullable = True
                colvarDataPlanoFormacao.IsPrimaryKey = False
                colvarDataPlanoFormacao.IsForeignKey = False
                colvarDataPlanoFormacao.IsReadOnly = False
                schemaTable.Columns.Add(colvarDataPlanoFormacao)

                ' Once BaseSchema is set, the Schema property stops calling SetSQLProps on later
                ' reads.
                BaseSchema = schemaTable
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("PessoalAvaliacaoDesempenho", schemaTable)
            End If
		End Sub
#End Region

        ''' <summary>
        ''' Returns a new SubSonic Query over this table. Reading Schema here ensures the schema is
        ''' built even if no instance was ever created.
        ''' </summary>
        Public Shared Function CreateQuery() As SubSonic.Query
            Return New Query(Schema)
        End Function

#Region " Props "

        ''' <summary>
        ''' Primary key accessor, read as a plain Integer with no null substitution. Update relies
        ''' on setting it to point the save at an existing row.
        ''' </summary>
        <XmlAttribute("Pk_PessoalAvalDesempenho")> _
        Public Property Pk_PessoalAvalDesempenho() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_PessoalAvalDesempenho)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_PessoalAvalDesempenho, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-to-default pattern used by every nullable value column. The getter returns 0 when
        ''' the column is null, so a stored 0 and a null look the same here, and Fk_PessoalHasValue
        ''' is needed to tell them apart. The setter always stores a non-null value.
        ''' </summary>
        <XmlAttribute("Fk_Pessoal")> _
        Public Property Fk_Pessoal() As Integer
            Get
                Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                If tmp Is Nothing Then
                    Return 0
                Else
                    Return tmp
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property

        ''' <summary>
        ''' Controls the null state of FK_Pessoal and is excluded from XML serialization. Setting
        ''' False writes null. Setting True writes 0 only when the column is null and otherwise
        ''' keeps the stored value. Example: with 42 stored, setting True leaves 42. Setting False
        ''' then stores null, after which Fk_Pessoal reads 0 and this property reads False.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_PessoalHasValue() As Boolean
            Get
                If (GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) Is Nothing) Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)

                If Not value Then
                    SetColumnValue(Columns.Fk_Pessoal, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as Fk_Pessoal: null reads as 0, and AnoLetivoHasValue distinguishes a
        ''' missing year from a stored 0.
        ''' </summary>
        <XmlAttribute("AnoLetivo")> _
        Public Property AnoLetivo() As Integer
            Get
                Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLetivo)
                If tmp Is Nothing Then
                    Return 0
                Else
                    Return tmp
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLetivo, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AnoLetivoHasValue() As Boolean
            Get
                If (GetColumnValue(Of Integer?)(Columns.AnoLetivo) Is Nothing) Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLetivo)

                If Not value Then
                    SetColumnValue(Columns.AnoLetivo, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.AnoLetivo, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' DateTime getter that returns 1 January 1900 for a null column. DataAvaliacaoHasValue =
        ''' True on a null column writes that same date. This getter alone cannot tell a null from a
        ''' stored 1900-01-01, but the HasValue property can.
        ''' </summary>
        <XmlAttribute("DataAvaliacao")> _
        Public Property DataAvaliacao() As DateTime
            Get
                Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataAvaliacao)
                If tmp Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return tmp
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataAvaliacao, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores 1900-01-01, not the current date. Setting False
        ''' clears the column to null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataAvaliacaoHasValue() As Boolean
            Get
                If (GetColumnValue(Of DateTime?)(Columns.DataAvaliacao) Is Nothing) Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataAvaliacao)

                If Not value Then
                    SetColumnValue(Columns.DataAvaliacao, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.DataAvaliacao, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns get neither a default substitution nor a HasValue pair. The value is
        ''' returned exactly as GetColumnValue gives it.
        ''' </summary>
        <XmlAttribute("CodAvaliacao")> _
        Public Property CodAvaliacao() As String
            Get
                Return GetColumnValue(Of String)(Columns.CodAvaliacao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CodAvaliacao, value)
            End Set
        End Property

        ''' <summary>
        ''' Null reads as False. Because the property is serialized as an XML attribute, a null
        ''' column is written out as false, and reading that XML back sets a non-null False.
        ''' </summary>
        <XmlAttribute("AulasObservadas_Unused")> _
        Public Property AulasObservadas_Unused() As Boolean
            Get
                Dim tmp As Boolean? = GetColumnValue(Of Boolean?)(Columns.AulasObservadas_Unused)
                If tmp Is Nothing Then
                    Return False
                Else
                    Return tmp
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.AulasObservadas_Unused, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores False. Setting False clears the column to null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AulasObservadas_UnusedHasValue() As Boolean
            Get
                If (GetColumnValue(Of Boolean?)(Columns.AulasObservadas_Unused) Is Nothing) Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.AulasObservadas_Unused)

                If Not value Then
                    SetColumnValue(Columns.AulasObservadas_Unused, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.AulasObservadas_Unused, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 1900-01-01, the same sentinel date used by every DateTime property in this
        ''' class.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If tmp Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return tmp
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores 1900-01-01. Setting False clears it to null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If (GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing) Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)

                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Holds whatever name string was assigned. The recorded length in the schema is 250.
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
        ''' Same null-to-1900-01-01 rule as CreatedOn. A record whose ModifiedOn reads that date may
        ''' simply never have had the column set.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If tmp Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return tmp
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores 1900-01-01. Setting False clears the column to
        ''' null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If (GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing) Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)

                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And columnValue Is Nothing Then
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

        ''' <summary>
        ''' Same sentinel date as the other DateTime columns. Check DeletedOnHasValue rather than
        ''' comparing this value to decide whether the column holds a date.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If tmp Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return tmp
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores 1900-01-01 rather than the current time. Setting
        ''' False clears the column back to null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                If (GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing) Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)

                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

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
        ''' String value with no null substitution. The schema records a 10-character limit for this
        ''' column.
        ''' </summary>
        <XmlAttribute("EscalaoAtual")> _
        Public Property EscalaoAtual() As String
            Get
                Return GetColumnValue(Of String)(Columns.EscalaoAtual)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.EscalaoAtual, value)
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 0, so a stored score of exactly 0 is only distinguishable from a missing
        ''' score through AvaliacaoQuantitativaHasValue.
        ''' </summary>
        <XmlAttribute("AvaliacaoQuantitativa")> _
        Public Property AvaliacaoQuantitativa() As Double
            Get
                Dim tmp As Double? = GetColumnValue(Of Double?)(Columns.AvaliacaoQuantitativa)
                If tmp Is Nothing Then
                    Return 0
                Else
                    Return tmp
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.AvaliacaoQuantitativa, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores 0. Setting False clears the column to null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AvaliacaoQuantitativaHasValue() As Boolean
            Get
                If (GetColumnValue(Of Double?)(Columns.AvaliacaoQuantitativa) Is Nothing) Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.AvaliacaoQuantitativa)

                If Not value Then
                    SetColumnValue(Columns.AvaliacaoQuantitativa, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.AvaliacaoQuantitativa, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 0, and the setter always stores a non-null integer.
        ''' </summary>
        <XmlAttribute("MobilizaEscalao_Unused")> _
        Public Property MobilizaEscalao_Unused() As Integer
            Get
                Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.MobilizaEscalao_Unused)
                If tmp Is Nothing Then
                    Return 0
                Else
                    Return tmp
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.MobilizaEscalao_Unused, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property MobilizaEscalao_UnusedHasValue() As Boolean
            Get
                If (GetColumnValue(Of Integer?)(Columns.MobilizaEscalao_Unused) Is Nothing) Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.MobilizaEscalao_Unused)

                If Not value Then
                    SetColumnValue(Columns.MobilizaEscalao_Unused, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.MobilizaEscalao_Unused, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 1900-01-01, like the other DateTime properties.
        ''' </summary>
        <XmlAttribute("DataPlanoFormacao")> _
        Public Property DataPlanoFormacao() As DateTime
            Get
                Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataPlanoFormacao)
                If tmp Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return tmp
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataPlanoFormacao, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores 1900-01-01. Setting False clears the column to
        ''' null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataPlanoFormacaoHasValue() As Boolean
            Get
                If (GetColumnValue(Of DateTime?)(Columns.DataPlanoFormacao) Is Nothing) Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataPlanoFormacao)

                If Not value Then
                    SetColumnValue(Columns.DataPlanoFormacao, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.DataPlanoFormacao, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

#End Region

#Region " Inserts and Updates "

	    ''' <summary>
	    ''' Builds a new record through the parameterless constructor, so it is marked new, and sets
	    ''' every column except the identity key, which the database assigns. All arguments are
	    ''' non-nullable, so this method cannot leave a nullable column null. Sentinel values are
	    ''' stored as real data: passing New DateTime(1900, 1, 1) for varDeletedOn stores that date,
	    ''' and DeletedOnHasValue then reads True.
	    ''' </summary>
	    Public Shared Sub Insert(ByVal varFk_Pessoal As Integer, ByVal varAnoLetivo As Integer, ByVal varDataAvaliacao As DateTime, ByVal varCodAvaliacao As String, ByVal varAulasObservadas_Unused As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varEscalaoAtual As String, ByVal varAvaliacaoQuantitativa As Double, ByVal varMobilizaEscalao_Unused As Integer, ByVal varDataPlanoFormacao As DateTime)
            Dim item As New PessoalAvaliacaoDesempenho()

            item.Fk_Pessoal = varFk_Pessoal

            item.AnoLetivo = varAnoLetivo

            item.DataAvaliacao = varDataAvaliacao

            item.CodAvaliacao = varCodAvaliacao

            item.AulasObservadas_Unused = varAulasObservadas_Unused

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            item.EscalaoAtual = varEscalaoAtual

            item.AvaliacaoQuantitativa = varAvaliacaoQuantitativa

            item.MobilizaEscalao_Unused = varMobilizaEscalao_Unused

            item.DataPlanoFormacao = varDataPlanoFormacao
            ' Save receives the current web request's user name when running inside an ASP.NET
            ' request, and the thread principal's name otherwise.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

	    ''' <summary>
	    ''' Does not load the existing row first. It builds a fresh record, sets the key and
	    ''' overwrites every column from the arguments. Callers must therefore pass the current
	    ''' values of any column they do not mean to change, such as CreatedOn and CreatedBy, or
	    ''' those values are replaced.
	    ''' </summary>
	    Public Shared Sub Update(ByVal varPk_PessoalAvalDesempenho As Integer, ByVal varFk_Pessoal As Integer, ByVal varAnoLetivo As Integer, ByVal varDataAvaliacao As DateTime, ByVal varCodAvaliacao As String, ByVal varAulasObservadas_Unused As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varEscalaoAtual As String, ByVal varAvaliacaoQuantitativa As Double, ByVal varMobilizaEscalao_Unused As Integer, ByVal varDataPlanoFormacao As DateTime)
            Dim item As New PessoalAvaliacaoDesempenho()

            item.Pk_PessoalAvalDesempenho = varPk_PessoalAvalDesempenho

            item.Fk_Pessoal = varFk_Pessoal

            item.AnoLetivo = varAnoLetivo

            item.DataAvaliacao = varDataAvaliacao

            item.CodAvaliacao = varCodAvaliacao

            item.AulasObservadas_Unused = varAulasObservadas_Unused

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            item.EscalaoAtual = varEscalaoAtual

            item.AvaliacaoQuantitativa = varAvaliacaoQuantitativa

            item.MobilizaEscalao_Unused = varMobilizaEscalao_Unused

            item.DataPlanoFormacao = varDataPlanoFormacao

            ' The constructor marked the record new, so IsNew is cleared here. Save then issues an
            ' update of the row whose key is varPk_PessoalAvalDesempenho instead of inserting a
            ' new row.
            item.IsNew = False
            ' Same user-name choice as in Insert, so both helpers record the same caller identity.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region " Typed Columns "

        ''' <summary>
        ''' Index 0 matches the first Add in GetTableSchema. Each typed column property below
        ''' depends on that same order, up to index 15 for the last of the 16 columns.
        ''' </summary>
        Public Shared ReadOnly Property Pk_PessoalAvalDesempenhoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLetivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DataAvaliacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CodAvaliacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property AulasObservadas_UnusedColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property EscalaoAtualColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        ''' <summary>
        ''' Index 13 is the Double score column, the thirteenth Add after the key.
        ''' </summary>
        Public Shared ReadOnly Property AvaliacaoQuantitativaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property MobilizaEscalao_UnusedColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property DataPlanoFormacaoColumn() As TableSchema.TableColumn
            Get
                ' Index 15 is the last column added in GetTableSchema, so adding a column after it
                ' does not disturb the existing indexes, but adding one earlier does.
                Return Schema.Columns(15)
            End Get
        End Property

#End Region

#Region " Columns Struct "
		''' <summary>
		''' Column-name strings used as keys by GetColumnValue and SetColumnValue in every property
		''' above. Each must equal the ColumnName set in GetTableSchema. For example,
		''' Pk_PessoalAvalDesempenho holds the schema's spelling with the upper-case PK prefix, not
		''' the property's spelling. The fields are Shared and not ReadOnly, so assigning one
		''' changes the name used by every instance.
		''' </summary>
		Public Structure Columns
                Public x As Integer
            Public Shared Pk_PessoalAvalDesempenho As String = "PK_PessoalAvalDesempenho"
            Public Shared Fk_Pessoal As String = "FK_Pessoal"
            Public Shared AnoLetivo As String = "AnoLetivo"
            Public Shared DataAvaliacao As String = "DataAvaliacao"
            Public Shared CodAvaliacao As String = "CodAvaliacao"
            Public Shared AulasObservadas_Unused As String = "AulasObservadas_Unused"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
            Public Shared EscalaoAtual As String = "EscalaoAtual"
            Public Shared AvaliacaoQuantitativa As String = "AvaliacaoQuantitativa"
            Public Shared MobilizaEscalao_Unused As String = "MobilizaEscalao_Unused"
            Public Shared DataPlanoFormacao As String = "DataPlanoFormacao"
        End Structure

#End Region

End Class
End Namespace
