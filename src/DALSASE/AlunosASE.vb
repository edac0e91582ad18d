' Maps the dbo table E_AlunosASE to a SubSonic ActiveRecord class. A shared table schema is built
' once and registered with a named data provider. Every constructor makes sure that schema exists
' before it marks the instance new or loads it by key or by one column's value. Typed properties
' read and write column values by the names in the Columns structure; nullable integer and date
' columns come back as 0 or a year-1900 date when null, and paired HasValue properties report and
' set the null state. Shared Insert and Update methods fill a fresh instance from parameters and
' save it under the current user's name, and the typed column accessors return schema columns by
' position, so they depend on the order columns are added.
Imports System
Imports System.ComponentModel
Imports System.Threading
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the E_AlunosASE table.
    ''' </summary>
    <Serializable()> _
    Public Class AlunosASE
        Inherits ActiveRecord(Of AlunosASE)
#Region " .ctors and Default Settings "
        ''' <summary>
        ''' The schema is set up first so SetDefaults has column definitions to work from. MarkNew
        ''' comes last so a later Save inserts a row instead of updating one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is False, neither SetDefaults nor ForceDefaults runs here, so
        ''' the columns start without default values. When it is True, ForceDefaults replaces the
        ''' InitSetDefaults path used by the other constructors.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then ForceDefaults()
            MarkNew()
        End Sub

        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Defaults are applied first and the row whose primary key equals keyID is loaded
        ''' afterwards. MarkNew is not called, unlike the parameterless constructor.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by matching one named column against columnValue. The names held in the Columns
        ''' structure are the ones this schema defines.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub
#End Region

#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Called from every constructor and from Schema. GetTableSchema checks
        ''' IsSchemaInitialized, so repeated calls do not rebuild the schema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()

        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Builds the schema on first access from shared code such as CreateQuery or the
                ' typed column accessors, which may run before any instance has been constructed.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' This guard stops the column list from being rebuilt and registered with the provider
            ' again each time an instance is constructed.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As New TableSchema.Table("E_AlunosASE", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns
                
                Dim colvarPkAlunosASE As New TableSchema.TableColumn(schemaTable)
                ' Columns are added in a fixed order, and the typed accessors further down read
                ' Schema.Columns by index. This column is index 0; adding, removing or reordering
                ' columns shifts every later index.
                colvarPkAlunosASE.ColumnName = "PK_AlunosASE"
                colvarPkAlunosASE.DataType = DbType.Int32
                colvarPkAlunosASE.MaxLength = 0
                ' Marked as the auto-increment primary key, so the database supplies its value
                ' when a row is inserted.
                colvarPkAlunosASE.AutoIncrement = True
                colvarPkAlunosASE.IsNullable = False
                colvarPkAlunosASE.IsPrimaryKey = True
                colvarPkAlunosASE.IsForeignKey = False
                colvarPkAlunosASE.IsReadOnly = False
                schemaTable.Columns.Add(colvarPkAlunosASE)

                Dim colvarFkExportacao As New TableSchema.TableColumn(schemaTable)
                colvarFkExportacao.ColumnName = "FK_Exportacao"
                colvarFkExportacao.DataType = DbType.Int32
                colvarFkExportacao.MaxLength = 0
                colvarFkExportacao.AutoIncrement = False
                ' Nullable but not flagged as a foreign key, so the ForeignKey Properties region
                ' has no related-record property for it.
                colvarFkExportacao.IsNullable = True
                colvarFkExportacao.IsPrimaryKey = False
                colvarFkExportacao.IsForeignKey = False
                colvarFkExportacao.IsReadOnly = False
                schemaTable.Columns.Add(colvarFkExportacao)

                Dim colvarAnoMisi As New TableSchema.TableColumn(schemaTable)
                colvarAnoMisi.ColumnName = "AnoMisi"
                colvarAnoMisi.DataType = DbType.Int32
                colvarAnoMisi.MaxLength = 0
                colvarAnoMisi.AutoIncrement = False
                colvarAnoMisi.IsNullable = True
                colvarAnoMisi.IsPrimaryKey = False
                colvarAnoMisi.IsForeignKey = False
                colvarAnoMisi.IsReadOnly = False
                schemaTable.Columns.Add(colvarAnoMisi)

                Dim colvarEscalaoMisi As New TableSchema.TableColumn(schemaTable)
                colvarEscalaoMisi.ColumnName = "EscalaoMisi"
                colvarEscalaoMisi.DataType = DbType.Int32
                colvarEscalaoMisi.MaxLength = 0
                colvarEscalaoMisi.AutoIncrement = False
                colvarEscalaoMisi.IsNullable = True
                colvarEscalaoMisi.IsPrimaryKey = False
                colvarEscalaoMisi.IsForeignKey = False
                colvarEscalaoMisi.IsReadOnly = False
                schemaTable.Columns.Add(colvarEscalaoMisi)

                Dim colvarTotal As New TableSchema.TableColumn(schemaTable)
                colvarTotal.ColumnName = "Total"
                colvarTotal.DataType = DbType.Int32
                colvarTotal.MaxLength = 0
                colvarTotal.AutoIncrement = False
                colvarTotal.IsNullable = True
                colvarTotal.IsPrimaryKey = False
                colvarTotal.IsForeignKey = False
                colvarTotal.IsReadOnly = False
                schemaTable.Columns.Add(colvarTotal)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                ' CreatedBy and ModifiedBy hold at most 50 non-Unicode (AnsiString) characters.
                ' The string setters below do not trim longer values.
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedBy)

                ' BaseSchema is assigned here, and the Schema property returns it from then on.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("E_AlunosASE", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' The query is built from the lazily created Schema, so no instance is needed first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function


#End Region


#Region " Props "
        
        ''' <summary>
        ''' Not nullable, so it is read as a plain Integer with no HasValue companion. The XML
        ''' attribute name follows the property's casing, not the column name PK_AlunosASE.
        ''' </summary>
        <XmlAttribute("Pk_AlunosASE")> _
        Public Property Pk_AlunosASE() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_AlunosASE)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_AlunosASE, value)
            End Set
        End Property

        <XmlAttribute("Fk_Exportacao")> _
        Public Property Fk_Exportacao() As Integer
            Get
                ' A null column reads as 0, so this getter alone cannot tell a stored 0 from null;
                ' Fk_ExportacaoHasValue makes that distinction.
                Dim varFk_Exportacao As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Exportacao)
                If varFk_Exportacao Is Nothing Then
                    Return 0
                Else
                    Return varFk_Exportacao.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Assigning any Integer stores a concrete value, so after a set HasValue is True.
                ' Null can be stored only by setting Fk_ExportacaoHasValue to False.
                SetColumnValue(Columns.Fk_Exportacao, value)
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. A null column is therefore written as 0 by the
        ''' Fk_Exportacao attribute and comes back as a stored 0 after a round trip.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [Fk_ExportacaoHasValue]() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Exportacao) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first so that setting True on a column that already
                ' holds a value leaves that value alone.
                Dim varFk_Exportacao As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Exportacao)

                ' Example: setting False stores null; setting True on a null column stores 0;
                ' setting True on a column holding 7 keeps 7.
                If Not value Then
                    SetColumnValue(Columns.Fk_Exportacao, Nothing)
                Else
                    If value And varFk_Exportacao Is Nothing Then
                        SetColumnValue(Columns.Fk_Exportacao, 0)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("AnoMisi")> _
        Public Property AnoMisi() As Integer
            Get
                ' Same null-as-0 reading as Fk_Exportacao; AnoMisiHasValue reports whether the
                ' column is really null.
                Dim varAnoMisi As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoMisi)
                If varAnoMisi Is Nothing Then
                    Return 0
                Else
                    Return varAnoMisi.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoMisi, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property [AnoMisiHasValue]() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.AnoMisi) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varAnoMisi As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoMisi)

                ' Same rules as Fk_ExportacaoHasValue: False writes null, and True writes 0 only
                ' if the column is currently null.
                If Not value Then
                    SetColumnValue(Columns.AnoMisi, Nothing)
                Else
                    If value And varAnoMisi Is Nothing Then
                        SetColumnValue(Columns.AnoMisi, 0)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("EscalaoMisi")> _
        Public Property EscalaoMisi() As Integer
            Get
                ' A null EscalaoMisi reads as 0, just like an explicitly stored 0.
                Dim varEscalaoMisi As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.EscalaoMisi)
                If varEscalaoMisi Is Nothing Then
                    Return 0
                Else
                    Return varEscalaoMisi.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.EscalaoMisi, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property [EscalaoMisiHasValue]() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.EscalaoMisi) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varEscalaoMisi As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.EscalaoMisi)

                If Not value Then
                    SetColumnValue(Columns.EscalaoMisi, Nothing)
                Else
                    ' Only a null column is filled with 0; an existing value survives setting
                    ' True.
                    If value And varEscalaoMisi Is Nothing Then
                        SetColumnValue(Columns.EscalaoMisi, 0)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("Total")> _
        Public Property Total() As Integer
            Get
                ' A null Total reads as 0, so summing Total over records counts null rows as zero.
                Dim varTotal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Total)
                If varTotal Is Nothing Then
                    Return 0
                Else
                    Return varTotal.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Total, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property [TotalHasValue]() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Total) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varTotal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Total)

                If Not value Then
                    SetColumnValue(Columns.Total, Nothing)
                Else
                    If value And varTotal Is Nothing Then
                        SetColumnValue(Columns.Total, 0)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A null date reads as 1 January 1900. That is the same value CreatedOnHasValue =
                ' True writes, so through this getter the two cases look identical.
                Dim varCreatedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If varCreatedOn Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return varCreatedOn.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property [CreatedOnHasValue]() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varCreatedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else
                    If value And varCreatedOn Is Nothing Then
                        ' Setting True on a null date writes the year-1900 value, not the current
                        ' time.
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Strings are returned as read, with no substitute value, so a null column comes
                ' back as Nothing, unlike the integer and date properties.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim varModifiedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If varModifiedOn Is Nothing Then
                    ' Same year-1900 value for a null ModifiedOn as for CreatedOn.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return varModifiedOn.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property [ModifiedOnHasValue]() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varModifiedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

                ' Setting False is the only way to store null in ModifiedOn, because the
                ' ModifiedOn setter always writes a concrete date.
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else
                    If value And varModifiedOn Is Nothing Then
                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' Nothing is returned for a null column, the same as CreatedBy.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property


#End Region


#Region " ForeignKey Properties "

#End Region

#Region "ObjectDataSource support"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Exportacao As Integer, ByVal varAnoMisi As Integer, ByVal varEscalaoMisi As Integer, ByVal varTotal As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' The default constructor marks the instance new, so Save inserts a row. The key is
            ' not set here, leaving the database to assign it, and the assignments below replace
            ' any values SetDefaults gave.
            Dim item As New AlunosASE()

            ' Each column is assigned a concrete value, including the nullable ones, so Insert
            ' never stores null; a 0 or a year-1900 date passed in is stored as is.
            item.Fk_Exportacao = varFk_Exportacao

            item.AnoMisi = varAnoMisi

            item.EscalaoMisi = varEscalaoMisi

            item.Total = varTotal

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy


            ' The name passed to Save is the web request user's name when an HTTP context exists,
            ' and otherwise the current thread principal's name.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_AlunosASE As Integer, ByVal varFk_Exportacao As Integer, ByVal varAnoMisi As Integer, ByVal varEscalaoMisi As Integer, ByVal varTotal As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' The row is not loaded first. A detached instance is filled from the parameters, so
            ' every column in the row is overwritten and none keeps its stored value.
            Dim item As New AlunosASE()


            ' The key identifies which row the update writes to.
            item.Pk_AlunosASE = varPk_AlunosASE

            item.Fk_Exportacao = varFk_Exportacao

            item.AnoMisi = varAnoMisi

            item.EscalaoMisi = varEscalaoMisi

            item.Total = varTotal

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Clearing IsNew makes Save issue an update keyed on Pk_AlunosASE instead of an
            ' insert; the default constructor had marked the instance new.
            item.IsNew = False

            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        
        ''' <summary>
        ''' Index 0 is the first column added in GetTableSchema. Going through Schema also triggers
        ''' building the schema if that has not happened yet.
        ''' </summary>
        Public Shared ReadOnly Property Pk_AlunosASEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        
        ''' <summary>
        ''' Index 1 is FK_Exportacao, the second column added.
        ''' </summary>
        Public Shared ReadOnly Property Fk_ExportacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        
        Public Shared ReadOnly Property AnoMisiColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        
        Public Shared ReadOnly Property EscalaoMisiColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        
        Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        
        ''' <summary>
        ''' Index 5 is CreatedOn, the sixth column added, after PK_AlunosASE, FK_Exportacao,
        ''' AnoMisi, EscalaoMisi and Total.
        ''' </summary>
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
                ' Index 8 is the last of the nine columns added, ModifiedBy.
                Return Schema.Columns(8)
            End Get
        End Property


#End Region
#Region "Columns Struct"
        ''' <summary>
        ''' Shared column-name strings used by every property getter and setter. Each value must
        ''' equal the ColumnName given in GetTableSchema, or reads and writes would target a column
        ''' the schema does not contain.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_AlunosASE As String = "PK_AlunosASE"
            Public Shared Fk_Exportacao As String = "FK_Exportacao"
            Public Shared AnoMisi As String = "AnoMisi"
            Public Shared EscalaoMisi As String = "EscalaoMisi"
            Public Shared Total As String = "Total"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region

    End Class
End Namespace
