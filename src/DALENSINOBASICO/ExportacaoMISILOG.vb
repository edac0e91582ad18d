' Maps rows of the D_ExportacaoMISILOG table to a typed SubSonic ActiveRecord object, with a
' companion ActiveList type that can prune its loaded items in memory. The table schema is built
' once, kept in the shared BaseSchema and registered with the "SubSonicProviderEnsinoBasico"
' provider; every constructor builds it before defaulting or loading values. Properties read and
' write values by database column name through the Columns structure. Nullable value columns come
' back as 0, False or 1 January 1900 when null, and companion HasValue properties report and
' control the null state. Shared Insert and Update fill a fresh instance and save it under the
' current web or thread user name.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Linq.Expressions
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO


    ''' <summary>
    ''' Strongly-typed collection for the ExportacaoMISILOG class.
    ''' </summary>
    <Serializable()> _
    Public Class ExportacaoMISILOGCollection
        Inherits ActiveList(Of ExportacaoMISILOG, ExportacaoMISILOGCollection)

        ''' <summary>
        ''' Parameterless constructor; the list starts empty and gets its items and filter
        ''' conditions through members of the ActiveList base.
        ''' </summary>
        Public Sub New()
        End Sub



        ''' <summary>
        ''' Filters (removes) items from the collection based on the filter settings.
        ''' </summary>
        ''' <returns>Current ExportacaoMISILOGCollection.</returns>
        Public Function Filter() As ExportacaoMISILOGCollection
            ' Walks from the last index down to 0, so removing the item at index i never shifts
            ' the items still to be visited. For example, with three items, removing index 2
            ' leaves indexes 1 and 0 where the loop expects them.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ExportacaoMISILOG = Me(i)

                ' Each condition in the inherited wheres list is tested against the item, and the
                ' item stays only if it passes all of them. A condition whose Comparison is
                ' anything other than Equals never sets shouldRemove, so it keeps every item.
                For Each wh As [Where] In wheres
                    Dim shouldRemove As Boolean = False

                    ' wh.ColumnName is looked up as a property name of this class, ignoring
                    ' case. "Pk_ExportacaoMISILOG" names the property, while the database
                    ' column is "PK_ExportacaoMISILOG"; either spelling finds it.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    ' The lookup must find a property for wh.ColumnName, because pi is used here
                    ' without a Nothing check. If the property has no getter, the condition is
                    ' skipped and cannot remove the item.
                    If pi.CanRead Then
                        ' The value comes from the property getter, not the raw column, so null
                        ' substitutions apply. A row whose EnviouFicheiro is null reads as False,
                        ' so an Equals False condition keeps it. A null DataEnvio reads as 1
                        ' January 1900.
                        Dim value As Object = pi.GetValue(item, Nothing)
                        Select Case wh.Comparison
                            Case Comparison.Equals
                                ' Object.Equals is called with the value read from the item, so a
                                ' Nothing value matches only a Nothing ParameterValue. The boxed
                                ' types must also match: a boxed Integer 5 compared with a Long 5
                                ' is not equal, and the item is removed.
                                If Not Object.Equals(value, wh.ParameterValue) Then
                                    shouldRemove = True
                                End If
                                Exit Select
                        End Select
                    End If

                    ' Once one condition fails, the item is removed and Exit For skips its
                    ' remaining conditions, so it is never checked or removed a second time.
                    If shouldRemove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next

            ' Returns the same list after filtering it in place, so a call can be chained.
            Return Me
        End Function


    End Class


    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_ExportacaoMISILOG table.
    ''' </summary>
    <Serializable()> _
    Public Class ExportacaoMISILOG
        Inherits ActiveRecord(Of ExportacaoMISILOG)


#Region "Default Settings"

        ''' <summary>
        ''' Builds the schema first, then applies defaults through SetDefaults. MarkNew flags the
        ''' instance as new, so Save inserts a row rather than updating one.
        ''' </summary>
        Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults. With True it
        ''' calls ForceDefaults; with False it applies no defaults at all before MarkNew.
        ''' </summary>
        Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Gives the constructors one shared place that applies defaults through SetDefaults.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Builds the schema and defaults, then loads the row whose primary key is keyID. Unlike
        ''' the two constructors above, it does not call MarkNew.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName is a database column name, such as the strings in Columns. Defaults are
        ''' applied before LoadByParam fills the instance from the matching row.
        ''' </summary>
        Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor and the Schema property go through here. After the first call,
        ''' GetTableSchema does nothing once IsSchemaInitialized reports the schema as set up.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region


#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Builds the schema on first use when BaseSchema is still Nothing. This lets shared
        ''' members such as CreateQuery and the typed column properties work before any instance has
        ''' been constructed.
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
        ''' The order in which columns are added here sets their indexes. PK_ExportacaoMISILOG is 0
        ''' and ModifiedBy is 15, and the typed column properties below read Schema.Columns by
        ''' exactly those indexes. Adding or reordering a column means renumbering them.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("D_ExportacaoMISILOG", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkExportacaoMISILOG As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkExportacaoMISILOG.ColumnName = "PK_ExportacaoMISILOG"
                colvarPkExportacaoMISILOG.DataType = DbType.Int32
                colvarPkExportacaoMISILOG.MaxLength = 0
                ' The primary key is auto-increment, so the database assigns it on insert. That is
                ' why Insert never sets Pk_ExportacaoMISILOG and Update must pass it in.
                colvarPkExportacaoMISILOG.AutoIncrement = True
                colvarPkExportacaoMISILOG.IsNullable = False
                colvarPkExportacaoMISILOG.IsPrimaryKey = True
                colvarPkExportacaoMISILOG.IsForeignKey = False
                colvarPkExportacaoMISILOG.IsReadOnly = False
                schema.Columns.Add(colvarPkExportacaoMISILOG)


                Dim colvarFkExportacaoMISI As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkExportacaoMISI.ColumnName = "FK_ExportacaoMISI"
                colvarFkExportacaoMISI.DataType = DbType.Int32
                colvarFkExportacaoMISI.MaxLength = 0
                colvarFkExportacaoMISI.AutoIncrement = False
                colvarFkExportacaoMISI.IsNullable = True
                colvarFkExportacaoMISI.IsPrimaryKey = False
                ' FK_ExportacaoMISI is not flagged as a foreign key in this schema, so no
                ' relationship metadata is attached to it.
                colvarFkExportacaoMISI.IsForeignKey = False
                colvarFkExportacaoMISI.IsReadOnly = False
                schema.Columns.Add(colvarFkExportacaoMISI)


                Dim colvarEnviouFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarEnviouFicheiro.ColumnName = "EnviouFicheiro"
                colvarEnviouFicheiro.DataType = DbType.Boolean
                colvarEnviouFicheiro.MaxLength = 0
                colvarEnviouFicheiro.AutoIncrement = False
                colvarEnviouFicheiro.IsNullable = True
                colvarEnviouFicheiro.IsPrimaryKey = False
                colvarEnviouFicheiro.IsForeignKey = False
                colvarEnviouFicheiro.IsReadOnly = False
                schema.Columns.Add(colvarEnviouFicheiro)


                Dim colvarEnvioComSucesso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarEnvioComSucesso.ColumnName = "EnvioComSucesso"
                colvarEnvioComSucesso.DataType = DbType.Boolean
                colvarEnvioComSucesso.MaxLength = 0
                colvarEnvioComSucesso.AutoIncrement = False
                colvarEnvioComSucesso.IsNullable = True
                colvarEnvioComSucesso.IsPrimaryKey = False
                colvarEnvioComSucesso.IsForeignKey = False
                colvarEnvioComSucesso.IsReadOnly = False
                schema.Columns.Add(colvarEnvioComSucesso)


                Dim colvarRelatorioEnvio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarRelatorioEnvio.ColumnName = "RelatorioEnvio"
                colvarRelatorioEnvio.DataType = DbType.AnsiString
                ' Non-Unicode text (AnsiString) limited to 8000 characters.
                colvarRelatorioEnvio.MaxLength = 8000
                colvarRelatorioEnvio.AutoIncrement = False
                colvarRelatorioEnvio.IsNullable = True
                colvarRelatorioEnvio.IsPrimaryKey = False
                colvarRelatorioEnvio.IsForeignKey = False
                colvarRelatorioEnvio.IsReadOnly = False
                schema.Columns.Add(colvarRelatorioEnvio)


                Dim colvarDataEnvio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDataEnvio.ColumnName = "DataEnvio"
                colvarDataEnvio.DataType = DbType.DateTime
                colvarDataEnvio.MaxLength = 0
                colvarDataEnvio.AutoIncrement = False
                colvarDataEnvio.IsNullable = True
                colvarDataEnvio.IsPrimaryKey = False
                colvarDataEnvio.IsForeignKey = False
                colvarDataEnvio.IsReadOnly = False
                schema.Columns.Add(colvarDataEnvio)


                Dim colvarVersaoSoftware As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarVersaoSoftware.ColumnName = "VersaoSoftware"
                colvarVersaoSoftware.DataType = DbType.AnsiString
                colvarVersaoSoftware.MaxLength = 50
                colvarVersaoSoftware.AutoIncrement = False
                colvarVersaoSoftware.IsNullable = True
                colvarVersaoSoftware.IsPrimaryKey = False
                colvarVersaoSoftware.IsForeignKey = False
                colvarVersaoSoftware.IsReadOnly = False
                schema.Columns.Add(colvarVersaoSoftware)


                Dim colvarRelatorioErros As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarRelatorioErros.ColumnName = "RelatorioErros"
                colvarRelatorioErros.DataType = DbType.Binary
                ' The two binary columns use Integer.MaxValue as their length, which leaves them
                ' without a practical size limit. They map to the Byte() properties RelatorioErros
                ' and FicheiroXML.
                colvarRelatorioErros.MaxLength = Integer.MaxValue
                colvarRelatorioErros.AutoIncrement = False
                colvarRelatorioErros.IsNullable = True
                colvarRelatorioErros.IsPrimaryKey = False
                colvarRelatorioErros.IsForeignKey = False
                colvarRelatorioErros.IsReadOnly = False
                schema.Columns.Add(colvarRelatorioErros)


                Dim colvarFicheiroXML As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFicheiroXML.ColumnName = "FicheiroXML"
                colvarFicheiroXML.DataType = DbType.Binary
                colvarFicheiroXML.MaxLength = Integer.MaxValue
                colvarFicheiroXML.AutoIncrement = False
                colvarFicheiroXML.IsNullable = True
                colvarFicheiroXML.IsPrimaryKey = False
                colvarFicheiroXML.IsForeignKey = False
                colvarFicheiroXML.IsReadOnly = False
                schema.Columns.Add(colvarFicheiroXML)


                Dim colvarNomeFicheiroXML As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNomeFicheiroXML.ColumnName = "NomeFicheiroXML"
                colvarNomeFicheiroXML.DataType = DbType.AnsiString
                colvarNomeFicheiroXML.MaxLength = 50
                colvarNomeFicheiroXML.AutoIncrement = False
                colvarNomeFicheiroXML.IsNullable = True
                colvarNomeFicheiroXML.IsPrimaryKey = False
                colvarNomeFicheiroXML.IsForeignKey = False
                colvarNomeFicheiroXML.IsReadOnly = False
                schema.Columns.Add(colvarNomeFicheiroXML)


                Dim colvarEnderecoIP As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarEnderecoIP.ColumnName = "EnderecoIP"
                colvarEnderecoIP.DataType = DbType.AnsiString
                colvarEnderecoIP.MaxLength = 50
                colvarEnderecoIP.AutoIncrement = False
                colvarEnderecoIP.IsNullable = True
                colvarEnderecoIP.IsPrimaryKey = False
                colvarEnderecoIP.IsForeignKey = False
                colvarEnderecoIP.IsReadOnly = False
                schema.Columns.Add(colvarEnderecoIP)


                Dim colvarUtilizador As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarUtilizador.ColumnName = "Utilizador"
                colvarUtilizador.DataType = DbType.AnsiString
                colvarUtilizador.MaxLength = 255
                colvarUtilizador.AutoIncrement = False
                colvarUtilizador.IsNullable = True
                colvarUtilizador.IsPrimaryKey = False
                colvarUtilizador.IsForeignKey = False
                colvarUtilizador.IsReadOnly = False
                schema.Columns.Add(colvarUtilizador)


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


                ' Stores the finished schema in BaseSchema, which the Schema property checks
                ' before deciding whether to rebuild it.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_ExportacaoMISILOG", schema)
            End If
        End Sub

        ''' <summary>
        ''' Uses the Schema property, so a query can be created before any instance exists.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_ExportacaoMISILOG")> _
        Public Property Pk_ExportacaoMISILOG() As Integer
            Get
                ' Looks the value up by the database column name in Columns ("PK_..."), not by the
                ' property name.
                Return GetColumnValue(Of Integer)(Columns.Pk_ExportacaoMISILOG)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_ExportacaoMISILOG, value)
            End Set
        End Property


        <XmlAttribute("Fk_ExportacaoMISI")> _
        Public Property Fk_ExportacaoMISI() As Integer
            Get
                ' A null FK_ExportacaoMISI reads as 0, so a stored 0 and a null look the same
                ' through this getter. Fk_ExportacaoMISIHasValue tells them apart.
                Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ExportacaoMISI)
                If Not ret.HasValue Then Return 0
                Return ret.Value
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_ExportacaoMISI, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_ExportacaoMISIHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_ExportacaoMISI).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Setting False writes null. Setting True writes 0 only when the column is
                ' currently null; an existing value such as 7 stays 7. Setting True therefore
                ' never clears real data.
                Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ExportacaoMISI)
                If Not value Then
                    SetColumnValue(Columns.Fk_ExportacaoMISI, Nothing)
                ElseIf value And Not ret.HasValue Then
                    SetColumnValue(Columns.Fk_ExportacaoMISI, 0)
                End If
            End Set
        End Property

        <XmlAttribute("EnviouFicheiro")> _
        Public Property EnviouFicheiro() As Boolean
            Get
                ' A null flag reads as False, the same as a stored False; EnviouFicheiroHasValue
                ' distinguishes the two.
                Dim ret As Boolean? = GetColumnValue(Of Boolean?)(Columns.EnviouFicheiro)
                If Not ret.HasValue Then Return False
                Return ret.Value
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.EnviouFicheiro, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property EnviouFicheiroHasValue() As Boolean
            Get
                Return GetColumnValue(Of Boolean?)(Columns.EnviouFicheiro).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Same rules as the other HasValue setters: False stores null, and True turns a
                ' null into False but leaves an existing True or False unchanged.
                Dim ret As Boolean? = GetColumnValue(Of Boolean?)(Columns.EnviouFicheiro)
                If Not value Then
                    SetColumnValue(Columns.EnviouFicheiro, Nothing)
                ElseIf value And Not ret.HasValue Then
                    SetColumnValue(Columns.EnviouFicheiro, False)
                End If
            End Set
        End Property

        <XmlAttribute("EnvioComSucesso")> _
        Public Property EnvioComSucesso() As Boolean
            Get
                ' A null EnvioComSucesso reads as False; check EnvioComSucessoHasValue to tell a
                ' null from a stored False.
                Dim ret As Boolean? = GetColumnValue(Of Boolean?)(Columns.EnvioComSucesso)
                If Not ret.HasValue Then Return False
                Return ret.Value
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.EnvioComSucesso, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property EnvioComSucessoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Boolean?)(Columns.EnvioComSucesso).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' False stores null; True stores False only when the column is null, and keeps any
                ' existing value otherwise.
                Dim ret As Boolean? = GetColumnValue(Of Boolean?)(Columns.EnvioComSucesso)
                If Not value Then
                    SetColumnValue(Columns.EnvioComSucesso, Nothing)
                ElseIf value And Not ret.HasValue Then
                    SetColumnValue(Columns.EnvioComSucesso, False)
                End If
            End Set
        End Property

        <XmlAttribute("RelatorioEnvio")> _
        Public Property RelatorioEnvio() As String
            Get
                ' Reference-typed columns get no null substitution here, unlike the Integer,
                ' Boolean and DateTime properties.
                Return GetColumnValue(Of String)(Columns.RelatorioEnvio)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.RelatorioEnvio, value)
            End Set
        End Property


        <XmlAttribute("DataEnvio")> _
        Public Property DataEnvio() As DateTime
            Get
                Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEnvio)
                ' A null date reads as 1 January 1900, so a date really stored as 1900-01-01 looks
                ' the same. DataEnvioHasValue is the only way to tell them apart.
                If Not ret.HasValue Then Return New DateTime(1900, 1, 1)
                Return ret.Value
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataEnvio, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DataEnvioHasValue() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.DataEnvio).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEnvio)
                If Not value Then
                    SetColumnValue(Columns.DataEnvio, Nothing)
                ElseIf value And Not ret.HasValue Then
                    ' Setting DataEnvioHasValue to True on a null column stores the same 1 January
                    ' 1900 value that the getter substitutes for null.
                    SetColumnValue(Columns.DataEnvio, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("VersaoSoftware")> _
        Public Property VersaoSoftware() As String
            Get
                Return GetColumnValue(Of String)(Columns.VersaoSoftware)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.VersaoSoftware, value)
            End Set
        End Property


        <XmlAttribute("RelatorioErros")> _
        Public Property RelatorioErros() As Byte()
            Get
                ' Returns the stored byte array for the binary RelatorioErros column without
                ' conversion.
                Return GetColumnValue(Of Byte())(Columns.RelatorioErros)
            End Get
            Set(ByVal value As Byte())
                SetColumnValue(Columns.RelatorioErros, value)
            End Set
        End Property


        <XmlAttribute("FicheiroXML")> _
        Public Property FicheiroXML() As Byte()
            Get
                Return GetColumnValue(Of Byte())(Columns.FicheiroXML)
            End Get
            Set(ByVal value As Byte())
                SetColumnValue(Columns.FicheiroXML, value)
            End Set
        End Property


        <XmlAttribute("NomeFicheiroXML")> _
        Public Property NomeFicheiroXML() As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeFicheiroXML)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NomeFicheiroXML, value)
            End Set
        End Property


        <XmlAttribute("EnderecoIP")> _
        Public Property EnderecoIP() As String
            Get
                Return GetColumnValue(Of String)(Columns.EnderecoIP)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.EnderecoIP, value)
            End Set
        End Property


        <XmlAttribute("Utilizador")> _
        Public Property Utilizador() As String
            Get
                Return GetColumnValue(Of String)(Columns.Utilizador)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Utilizador, value)
            End Set
        End Property


        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                ' Same sentinel as DataEnvio: a null CreatedOn reads as 1 January 1900; check
                ' CreatedOnHasValue to detect null.
                If Not ret.HasValue Then Return New DateTime(1900, 1, 1)
                Return ret.Value
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not ret.HasValue Then
                    ' True on a null CreatedOn stores the 1900-01-01 sentinel; an existing date is
                    ' kept.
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
                Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                ' A null ModifiedOn reads as 1 January 1900; use ModifiedOnHasValue to distinguish
                ' a real null.
                If Not ret.HasValue Then Return New DateTime(1900, 1, 1)
                Return ret.Value
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not ret.HasValue Then
                    ' True on a null ModifiedOn stores 1 January 1900; False stores null.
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


#Region "Inserts, Updates, and Deletes"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_ExportacaoMISI As Integer, ByVal varEnviouFicheiro As Boolean, ByVal varEnvioComSucesso As Boolean, ByVal varRelatorioEnvio As String, ByVal varDataEnvio As DateTime, ByVal varVersaoSoftware As String, ByVal varRelatorioErros As Byte(), ByVal varFicheiroXML As Byte(), ByVal varNomeFicheiroXML As String, ByVal varEnderecoIP As String, ByVal varUtilizador As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' The parameterless constructor marks the instance as new, so Save performs an insert.
            ' Integer, Boolean and DateTime parameters cannot carry null, so this method always
            ' stores a value in FK_ExportacaoMISI, both flags and all three dates; callers that
            ' need nulls must use an instance and the HasValue properties.
            Dim item As ExportacaoMISILOG = New ExportacaoMISILOG()

            item.Fk_ExportacaoMISI = varFk_ExportacaoMISI

            item.EnviouFicheiro = varEnviouFicheiro

            item.EnvioComSucesso = varEnvioComSucesso

            item.RelatorioEnvio = varRelatorioEnvio

            item.DataEnvio = varDataEnvio

            item.VersaoSoftware = varVersaoSoftware

            item.RelatorioErros = varRelatorioErros

            item.FicheiroXML = varFicheiroXML

            item.NomeFicheiroXML = varNomeFicheiroXML

            item.EnderecoIP = varEnderecoIP

            item.Utilizador = varUtilizador

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The name passed to Save comes from the current web request's user when an
            ' HttpContext exists, and otherwise from the thread's current principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ExportacaoMISILOG As Integer, ByVal varFk_ExportacaoMISI As Integer, ByVal varEnviouFicheiro As Boolean, ByVal varEnvioComSucesso As Boolean, ByVal varRelatorioEnvio As String, ByVal varDataEnvio As DateTime, ByVal varVersaoSoftware As String, ByVal varRelatorioErros As Byte(), ByVal varFicheiroXML As Byte(), ByVal varNomeFicheiroXML As String, ByVal varEnderecoIP As String, ByVal varUtilizador As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' The row is not read first. Every column is assigned from the arguments, so callers
            ' must pass the full current values, including CreatedOn and CreatedBy, or those
            ' columns take whatever was passed.
            Dim item As ExportacaoMISILOG = New ExportacaoMISILOG()

            item.Pk_ExportacaoMISILOG = varPk_ExportacaoMISILOG

            item.Fk_ExportacaoMISI = varFk_ExportacaoMISI

            item.EnviouFicheiro = varEnviouFicheiro

            item.EnvioComSucesso = varEnvioComSucesso

            item.RelatorioEnvio = varRelatorioEnvio

            item.DataEnvio = varDataEnvio

            item.VersaoSoftware = varVersaoSoftware

            item.RelatorioErros = varRelatorioErros

            item.FicheiroXML = varFicheiroXML

            item.NomeFicheiroXML = varNomeFicheiroXML

            item.EnderecoIP = varEnderecoIP

            item.Utilizador = varUtilizador

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Clearing IsNew makes Save issue an update keyed by the Pk_ExportacaoMISILOG set
            ' above, instead of the insert that a new instance would perform.
            item.IsNew = False

            ' Uses the same user-name choice as Insert: the web request's user if there is one,
            ' otherwise the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region


#Region "Typed Columns"


        ''' <summary>
        ''' Index 0 is PK_ExportacaoMISILOG, the first column added in GetTableSchema. Each property
        ''' in this region depends on that order.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ExportacaoMISILOGColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property


        ''' <summary>
        ''' Index 1 is FK_ExportacaoMISI, the second column added to the schema.
        ''' </summary>
        Public Shared ReadOnly Property Fk_ExportacaoMISIColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property EnviouFicheiroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property EnvioComSucessoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property RelatorioEnvioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property DataEnvioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property VersaoSoftwareColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        ''' <summary>
        ''' Index 7 is the binary RelatorioErros column.
        ''' </summary>
        Public Shared ReadOnly Property RelatorioErrosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property FicheiroXMLColumn() As TableSchema.TableColumn
            Get
                ' Index 8 is FicheiroXML, the second binary column.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property NomeFicheiroXMLColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property EnderecoIPColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 12 is CreatedOn, the first of the four audit columns at the end of the
                ' schema.
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 15 is ModifiedBy, the last of the sixteen columns added in GetTableSchema.
                Return Schema.Columns(15)
            End Get
        End Property


#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names passed to GetColumnValue and SetColumnValue. Each string
        ''' must match the ColumnName set in GetTableSchema, or those lookups will not find the
        ''' column.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' Visual Basic requires a Structure to declare at least one instance member; x is that
            ''' member and holds no data.
            ''' </summary>
            Dim x As Integer

            ''' <summary>
            ''' The primary key string uses the database spelling "PK_", while the property and its
            ''' XmlAttribute use "Pk_".
            ''' </summary>
            Public Shared Pk_ExportacaoMISILOG As String = "PK_ExportacaoMISILOG"
            Public Shared Fk_ExportacaoMISI As String = "FK_ExportacaoMISI"
            Public Shared EnviouFicheiro As String = "EnviouFicheiro"
            Public Shared EnvioComSucesso As String = "EnvioComSucesso"
            Public Shared RelatorioEnvio As String = "RelatorioEnvio"
            Public Shared DataEnvio As String = "DataEnvio"
            Public Shared VersaoSoftware As String = "VersaoSoftware"
            Public Shared RelatorioErros As String = "RelatorioErros"
            Public Shared FicheiroXML As String = "FicheiroXML"
            Public Shared NomeFicheiroXML As String = "NomeFicheiroXML"
            Public Shared EnderecoIP As String = "EnderecoIP"
            Public Shared Utilizador As String = "Utilizador"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure
#End Region
    End Class
End Namespace
