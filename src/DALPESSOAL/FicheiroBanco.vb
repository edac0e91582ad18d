' Maps the dbo.FicheiroBanco table to objects through SubSonic: FicheiroBanco holds one row, and
' FicheiroBancoCollection holds a list of rows that can be narrowed in memory. Each constructor
' first builds a single shared table schema and registers it with the provider
' "SubSonicProviderInovarPessoal". Properties then read and write column values by the database
' names kept in the Columns structure. Nullable columns are exposed as plain values with a
' companion HasValue flag. The shared Insert and Update methods build a record from separate
' arguments and save it under the current user's name.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Strongly-typed collection for the FicheiroBanco class.
    ''' </summary>
    <Serializable()> _
    Public Class FicheiroBancoCollection
        Inherits ActiveList(Of FicheiroBanco, FicheiroBancoCollection)

        ''' <summary>
        ''' An empty constructor for the collection; rows are added by the caller or by ActiveList's
        ''' loading methods before Filter is used.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>FicheiroBancoCollection</returns>
        Public Function Filter() As FicheiroBancoCollection
            ' Walks backwards so that removing item i does not shift any index still to be
            ' visited. For example, with three rows and a criterion Ano = 2020 against values
            ' 2019, 2020 and 2021, index 2 is removed, then index 1 is kept, then index 0 is
            ' removed, leaving one row.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As FicheiroBanco = Me(i)
                ' Each row is tested against the criteria in turn and is removed as soon as one
                ' criterion fails. A row therefore stays only if it passes every criterion, and an
                ' empty wheres list keeps every row.
                For Each col As Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    ' The criterion's ColumnName is looked up as a property name, ignoring
                    ' case, so it must match a readable property of FicheiroBanco apart from
                    ' case, e.g. "Pk_FicheiroBanco" or the database spelling
                    ' "PK_FicheiroBanco".
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    ' If ColumnName matches no property, GetProperty returns Nothing and reading
                    ' CanRead raises a NullReferenceException. A property that cannot be read is
                    ' skipped, so that criterion never removes a row.
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only Equals is evaluated. A criterion with any other Comparison leaves
                        ' shouldRemove False and so keeps the row.
                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares the boxed values, including their types,
                                ' so the ParameterValue must have the property's exact type. An
                                ' Integer property holding 2020 does not equal a Long 2020, and
                                ' such a row is removed. Because the nullable getters return 0 or
                                ' 1900-01-01 for NULL, a NULL Ano matches a criterion value of 0.
                                If Not Object.Equals(val, col.ParameterValue) Then
                                    shouldRemove = True
                                End If
                        End Select
                    End If
                    ' Remove takes the item rather than the index i, which leaves the list in the
                    ' same state here because item was just read from Me(i).
                    If shouldRemove Then
                        Me.Remove(item)
                        ' Leaves the loop over the criteria, because the row is already gone and
                        ' checking it further would try to remove it again.
                        Exit For
                    End If
                Next
            Next
            ' The collection is filtered in place and the same instance is returned, so the
            ' caller's original list loses the removed rows.
            Return Me
        End Function

    End Class

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the FicheiroBanco table.
    ''' </summary>
    <Serializable()> _
    Public Class FicheiroBanco
        Inherits ActiveRecord(Of FicheiroBanco)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds a new record. The schema is set up first, then the defaults from SetDefaults are
        ''' applied, and then the record is marked as new, so that saving it inserts a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one skips SetDefaults. Database defaults are
        ''' forced only when useDatabaseDefaults is True, so passing False leaves every column unset
        ''' before MarkNew.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Wraps SetDefaults so that the constructors share one entry point for applying default
        ''' column values.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value after the defaults are applied. There is
        ''' no MarkNew call here, so whether the record counts as new depends on what LoadByKey
        ''' finds.
        ''' </summary>
        Public Sub New(keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row whose column columnName equals columnValue. columnName should be a
        ''' database column name, such as the values held in Columns.
        ''' </summary>
        Public Sub New(columnName As String, columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this first, so that the shared schema exists before any column
        ''' value is set or loaded.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema accessor"

        ''' <summary>
        ''' The schema is built on first access, so the static column accessors and CreateQuery work
        ''' even before any FicheiroBanco has been constructed.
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
        ''' Builds the table schema only once per process, guarded by IsSchemaInitialized. The order
        ''' in which columns are added sets their positions in schema.Columns, and the *Column
        ''' properties below read those positions by fixed index, so inserting or reordering a
        ''' column here shifts all of them.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                '// Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("FicheiroBanco", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                '// columns

                Dim colvarPk_FicheiroBanco As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The database spelling "PK_FicheiroBanco" differs in case from the property name
                ' Pk_FicheiroBanco. Columns.Pk_FicheiroBanco carries this database spelling.
                colvarPk_FicheiroBanco.ColumnName = "PK_FicheiroBanco"
                colvarPk_FicheiroBanco.DataType = DbType.Int32
                colvarPk_FicheiroBanco.MaxLength = 0
                ' The key is generated by the database, so Insert never assigns it and Update must
                ' supply it.
                colvarPk_FicheiroBanco.AutoIncrement = True
                colvarPk_FicheiroBanco.IsNullable = False
                colvarPk_FicheiroBanco.IsPrimaryKey = True
                colvarPk_FicheiroBanco.IsForeignKey = False
                colvarPk_FicheiroBanco.IsReadOnly = False
                schema.Columns.Add(colvarPk_FicheiroBanco)

                Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Like every column other than the key, FK_Escola is nullable, which is why its
                ' property has a HasValue companion. IsForeignKey is False, so no relation is
                ' declared in this schema.
                colvarFk_Escola.ColumnName = "FK_Escola"
                colvarFk_Escola.DataType = DbType.Int32
                colvarFk_Escola.MaxLength = 0
                colvarFk_Escola.AutoIncrement = False
                colvarFk_Escola.IsNullable = True
                colvarFk_Escola.IsPrimaryKey = False
                colvarFk_Escola.IsForeignKey = False
                colvarFk_Escola.IsReadOnly = False
                schema.Columns.Add(colvarFk_Escola)

                Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAno.ColumnName = "Ano"
                colvarAno.DataType = DbType.Int32
                colvarAno.MaxLength = 0
                colvarAno.AutoIncrement = False
                colvarAno.IsNullable = True
                colvarAno.IsPrimaryKey = False
                colvarAno.IsForeignKey = False
                colvarAno.IsReadOnly = False
                schema.Columns.Add(colvarAno)

                Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarMes.ColumnName = "Mes"
                colvarMes.DataType = DbType.Int32
                colvarMes.MaxLength = 0
                colvarMes.AutoIncrement = False
                colvarMes.IsNullable = True
                colvarMes.IsPrimaryKey = False
                colvarMes.IsForeignKey = False
                colvarMes.IsReadOnly = False
                schema.Columns.Add(colvarMes)

                Dim colvarNIBEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNIBEscola.ColumnName = "NIBEscola"
                colvarNIBEscola.DataType = DbType.AnsiString
                ' The MaxLength values of 50, 255 and 100 on the string columns record the
                ' database widths; nothing in this file shortens a longer value before it is
                ' saved.
                colvarNIBEscola.MaxLength = 50
                colvarNIBEscola.AutoIncrement = False
                colvarNIBEscola.IsNullable = True
                colvarNIBEscola.IsPrimaryKey = False
                colvarNIBEscola.IsForeignKey = False
                colvarNIBEscola.IsReadOnly = False
                schema.Columns.Add(colvarNIBEscola)

                Dim colvarDataTransferencia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDataTransferencia.ColumnName = "DataTransferencia"
                colvarDataTransferencia.DataType = DbType.DateTime
                colvarDataTransferencia.MaxLength = 0
                colvarDataTransferencia.AutoIncrement = False
                colvarDataTransferencia.IsNullable = True
                colvarDataTransferencia.IsPrimaryKey = False
                colvarDataTransferencia.IsForeignKey = False
                colvarDataTransferencia.IsReadOnly = False
                schema.Columns.Add(colvarDataTransferencia)

                Dim colvarReferenciaEscolaBanco As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarReferenciaEscolaBanco.ColumnName = "ReferenciaEscolaBanco"
                colvarReferenciaEscolaBanco.DataType = DbType.AnsiString
                colvarReferenciaEscolaBanco.MaxLength = 255
                colvarReferenciaEscolaBanco.AutoIncrement = False
                colvarReferenciaEscolaBanco.IsNullable = True
                colvarReferenciaEscolaBanco.IsPrimaryKey = False
                colvarReferenciaEscolaBanco.IsForeignKey = False
                colvarReferenciaEscolaBanco.IsReadOnly = False
                schema.Columns.Add(colvarReferenciaEscolaBanco)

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
                colvarCreatedBy.MaxLength = 255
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
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                Dim colvarIban As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarIban.ColumnName = "IBAN"
                colvarIban.DataType = DbType.AnsiString
                colvarIban.MaxLength = 255
                colvarIban.AutoIncrement = False
                colvarIban.IsNullable = True
                colvarIban.IsPrimaryKey = False
                colvarIban.IsForeignKey = False
                colvarIban.IsReadOnly = False
                schema.Columns.Add(colvarIban)

                Dim colvarSwift_Bic As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarSwift_Bic.ColumnName = "SWIFT_BIC"
                colvarSwift_Bic.DataType = DbType.AnsiString
                colvarSwift_Bic.MaxLength = 100
                colvarSwift_Bic.AutoIncrement = False
                colvarSwift_Bic.IsNullable = True
                colvarSwift_Bic.IsPrimaryKey = False
                colvarSwift_Bic.IsForeignKey = False
                colvarSwift_Bic.IsReadOnly = False
                schema.Columns.Add(colvarSwift_Bic)

                ' BaseSchema is assigned before the provider registration, so Schema already
                ' returns the table while it is being added to the provider.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("FicheiroBanco", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Returns a new Query bound to this table's schema, and builds the schema first if it has
        ''' not been built yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Properties"

        ''' <summary>
        ''' XML serialization uses the property spelling "Pk_FicheiroBanco", not the database name
        ''' "PK_FicheiroBanco".
        ''' </summary>
        <XmlAttribute("Pk_FicheiroBanco")>
        Public Property Pk_FicheiroBanco() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroBanco)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_FicheiroBanco, value)
            End Set
        End Property

        <XmlAttribute("Fk_Escola")>
        Public Property Fk_Escola() As Integer
            Get
                ' Reads the column as Integer? and maps NULL to 0, so this property alone cannot
                ' tell NULL from a stored 0; use Fk_EscolaHasValue for that.
                Dim l_object As Object = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
                If l_object Is Nothing Then
                    Return CInt(0)
                Else
                    Return CInt(l_object)
                End If
            End Get
            Set(value As Integer)
                ' Any assignment stores a real value, so after Fk_Escola = 0 the column is 0
                ' rather than NULL, and Fk_EscolaHasValue becomes True.
                SetColumnValue(Columns.Fk_Escola, value)
            End Set

        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of XML, so the NULL state of FK_Escola is not carried by
        ''' XML serialization.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                If Not GetColumnValue(Of Integer?)(Columns.Fk_Escola) Is Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(value As Boolean)
                Dim l_val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
                ' Setting False writes Nothing, which makes the column NULL.
                If Not value Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf (value And l_val Is Nothing) Then
                    SetColumnValue(Columns.Fk_Escola, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("Ano")>
        Public Property Ano() As Integer
            Get
                ' Same NULL-to-0 mapping as Fk_Escola. An unset year reads as 0, and AnoHasValue
                ' tells it apart from a stored 0.
                Dim l_object As Object = GetColumnValue(Of Integer?)(Columns.Ano)
                If l_object Is Nothing Then
                    Return CInt(0)
                Else
                    Return CInt(l_object)
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Ano, value)
            End Set

        End Property

        <XmlIgnore()>
        Public Property AnoHasValue() As Boolean
            Get
                If Not GetColumnValue(Of Integer?)(Columns.Ano) Is Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(value As Boolean)
                ' Setting True on a NULL Ano stores 0, setting True on a stored year keeps that
                ' year, and setting False clears the column to NULL.
                Dim l_val As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
                If Not value Then
                    SetColumnValue(Columns.Ano, Nothing)
                ElseIf (value And l_val Is Nothing) Then
                    SetColumnValue(Columns.Ano, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("Mes")>
        Public Property Mes() As Integer
            Get
                ' NULL reads as 0, so a caller that reads Mes must check MesHasValue to tell a
                ' missing month from 0.
                Dim l_object As Object = GetColumnValue(Of Integer?)(Columns.Mes)
                If l_object Is Nothing Then
                    Return CInt(0)
                Else
                    Return CInt(l_object)
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Mes, value)
            End Set

        End Property

        <XmlIgnore()>
        Public Property MesHasValue() As Boolean
            Get
                If Not GetColumnValue(Of Integer?)(Columns.Mes) Is Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(value As Boolean)
                ' The same three-way rule as AnoHasValue: False makes the column NULL, True makes
                ' a NULL column 0, and True leaves an existing month unchanged.
                Dim l_val As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
                If Not value Then
                    SetColumnValue(Columns.Mes, Nothing)
                ElseIf (value And l_val Is Nothing) Then
                    SetColumnValue(Columns.Mes, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("NIBEscola")>
        Public Property NIBEscola() As String
            Get
                ' String columns map NULL to Nothing directly, so they need no HasValue companion.
                Return GetColumnValue(Of String)(Columns.NIBEscola)
            End Get
            Set(value As String)
                SetColumnValue(Columns.NIBEscola, value)
            End Set
        End Property

        <XmlAttribute("DataTransferencia")>
        Public Property DataTransferencia() As Date
            Get
                Dim l_object As Object = GetColumnValue(Of Date?)(Columns.DataTransferencia)
                If l_object Is Nothing Then
                    ' A NULL transfer date reads as 1900-01-01, so a stored 1900-01-01 and NULL
                    ' look the same unless DataTransferenciaHasValue is checked.
                    Return CType(New Date(1900, 1, 1), Date)
                Else
                    Return CType(l_object, Date)
                End If
            End Get
            Set(value As Date)
                ' Assigning any Date, including the 1900-01-01 value returned for NULL, stores a
                ' value. Reading the property and writing it back therefore turns a NULL into
                ' 1900-01-01.
                SetColumnValue(Columns.DataTransferencia, value)
            End Set

        End Property

        <XmlIgnore()>
        Public Property DataTransferenciaHasValue() As Boolean
            Get
                If Not GetColumnValue(Of Date?)(Columns.DataTransferencia) Is Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(value As Boolean)
                ' Setting True on a NULL date stores 1900-01-01, which matches the value the
                ' getter already returned, so the reading stays the same while the column stops
                ' being NULL.
                Dim l_val As Date? = GetColumnValue(Of Date?)(Columns.DataTransferencia)
                If Not value Then
                    SetColumnValue(Columns.DataTransferencia, Nothing)
                ElseIf (value And l_val Is Nothing) Then
                    SetColumnValue(Columns.DataTransferencia, CType(New Date(1900, 1, 1), Date))
                End If
            End Set
        End Property

        <XmlAttribute("ReferenciaEscolaBanco")>
        Public Property ReferenciaEscolaBanco() As String
            Get
                Return GetColumnValue(Of String)(Columns.ReferenciaEscolaBanco)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ReferenciaEscolaBanco, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")>
        Public Property CreatedOn() As Date
            Get
                ' Uses the same 1900-01-01 reading for NULL as the other date columns.
                Dim l_object As Object = GetColumnValue(Of Date?)(Columns.CreatedOn)
                If l_object Is Nothing Then
                    Return CType(New Date(1900, 1, 1), Date)
                Else
                    Return CType(l_object, Date)
                End If
            End Get
            Set(value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set

        End Property

        <XmlIgnore()>
        Public Property CreatedOnHasValue() As Boolean
            Get
                If Not GetColumnValue(Of Date?)(Columns.CreatedOn) Is Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(value As Boolean)
                ' Setting False clears CreatedOn to NULL, and setting True on a NULL column stores
                ' 1900-01-01.
                Dim l_val As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf (value And l_val Is Nothing) Then
                    SetColumnValue(Columns.CreatedOn, CType(New Date(1900, 1, 1), Date))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")>
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")>
        Public Property ModifiedOn() As Date
            Get
                ' Uses the same 1900-01-01 reading for NULL as CreatedOn.
                Dim l_object As Object = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                If l_object Is Nothing Then
                    Return CType(New Date(1900, 1, 1), Date)
                Else
                    Return CType(l_object, Date)
                End If
            End Get
            Set(value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set

        End Property

        <XmlIgnore()>
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If Not GetColumnValue(Of Date?)(Columns.ModifiedOn) Is Nothing Then
                    Return True
                End If
                Return False
            End Get
            Set(value As Boolean)
                ' Follows the same rules as CreatedOnHasValue, applied to ModifiedOn.
                Dim l_val As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf (value And l_val Is Nothing) Then
                    SetColumnValue(Columns.ModifiedOn, CType(New Date(1900, 1, 1), Date))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")>
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' The XML name "Iban" follows the property name, while the database column is "IBAN", as
        ''' held in Columns.Iban.
        ''' </summary>
        <XmlAttribute("Iban")>
        Public Property Iban() As String
            Get
                Return GetColumnValue(Of String)(Columns.Iban)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Iban, value)
            End Set
        End Property

        ''' <summary>
        ''' The XML name is "Swift_Bic", while the database column is "SWIFT_BIC".
        ''' </summary>
        <XmlAttribute("Swift_Bic")>
        Public Property Swift_Bic() As String
            Get
                Return GetColumnValue(Of String)(Columns.Swift_Bic)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Swift_Bic, value)
            End Set
        End Property

#End Region

#Region "ActiveRecord Support Methods"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(varFk_Escola As Integer, varAno As Integer, varMes As Integer, varNIBEscola As String, varDataTransferencia As Date, varReferenciaEscolaBanco As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varIban As String, varSwift_Bic As String)
            ' The parameterless constructor applies the defaults and marks the record new, and the
            ' assignments below then overwrite every column except the key.
            Dim item As New FicheiroBanco()

            ' The parameters are plain Integer and Date values, so Insert always writes values and
            ' can never leave FK_Escola, Ano, Mes or the date columns NULL. Passing 0 stores 0.
            item.Fk_Escola = varFk_Escola
            item.Ano = varAno
            item.Mes = varMes
            item.NIBEscola = varNIBEscola
            item.DataTransferencia = varDataTransferencia
            item.ReferenciaEscolaBanco = varReferenciaEscolaBanco
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.Iban = varIban
            item.Swift_Bic = varSwift_Bic
            ' The saving user is the web user when an HTTP request is active. Otherwise it is the
            ' thread principal, as in a service or a test.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(varPk_FicheiroBanco As Integer, varFk_Escola As Integer, varAno As Integer, varMes As Integer, varNIBEscola As String, varDataTransferencia As Date, varReferenciaEscolaBanco As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varIban As String, varSwift_Bic As String)
            ' Builds a detached record without reading the row first, so every column is
            ' overwritten from the arguments, including CreatedOn and CreatedBy.
            Dim item As New FicheiroBanco()

            ' The key identifies which row the save changes, so it must be the PK_FicheiroBanco of
            ' an existing row.
            item.Pk_FicheiroBanco = varPk_FicheiroBanco
            item.Fk_Escola = varFk_Escola
            item.Ano = varAno
            item.Mes = varMes
            item.NIBEscola = varNIBEscola
            item.DataTransferencia = varDataTransferencia
            item.ReferenciaEscolaBanco = varReferenciaEscolaBanco
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.Iban = varIban
            item.Swift_Bic = varSwift_Bic
            ' The constructor marked the record new; clearing IsNew makes Save update the row
            ' instead of inserting a new one.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Each of these accessors returns a column by its position in schema.Columns, and so
        ''' relies on the add order in GetTableSchema, which runs from 0 for PK_FicheiroBanco to 12
        ''' for SWIFT_BIC.
        ''' </summary>
        Public Shared ReadOnly Property Pk_FicheiroBancoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property NIBEscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property DataTransferenciaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ReferenciaEscolaBancoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property IbanColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property Swift_BicColumn() As TableSchema.TableColumn
            Get
                ' Index 12 is the thirteenth and last column added, so any column added to the
                ' schema must come after this one or the indices above will no longer line up.
                Return Schema.Columns(12)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names used by the properties, and these differ from the
        ''' property names in case for the key, FK_Escola, IBAN and SWIFT_BIC.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member; the name lookups
            ''' use only the shared fields below.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' These are shared, writable fields rather than constants, and every property reads
            ''' them at call time, so changing one at run time changes which column that property
            ''' reads and writes.
            ''' </summary>
            Public Shared Pk_FicheiroBanco As String = "PK_FicheiroBanco"
            Public Shared Fk_Escola As String = "FK_Escola"
            Public Shared Ano As String = "Ano"
            Public Shared Mes As String = "Mes"
            Public Shared NIBEscola As String = "NIBEscola"
            Public Shared DataTransferencia As String = "DataTransferencia"
            Public Shared ReferenciaEscolaBanco As String = "ReferenciaEscolaBanco"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            ''' <summary>
            ''' GetColumnValue and SetColumnValue receive "IBAN" here, while Filter looks up
            ''' properties by name, where "Iban" and "IBAN" both match because case is ignored.
            ''' </summary>
            Public Shared Iban As String = "IBAN"
            Public Shared Swift_Bic As String = "SWIFT_BIC"

        End Structure
#End Region
    End Class

End Namespace
