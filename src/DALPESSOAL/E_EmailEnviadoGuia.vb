' Maps rows of the dbo.E_EmailEnviadoGuias table to E_EmailEnviadoGuia records through SubSonic's
' ActiveRecord, and groups them in E_EmailEnviadoGuiaCollection. The first constructor call or
' Schema read builds the table's column list, stores it as BaseSchema and registers it with the
' SubSonicProviderGalmelioPessoal provider. The typed properties, the Columns name strings and the
' positional column accessors all depend on that list. Nullable columns appear as plain values
' plus a HasValue flag, with 0 or 1 January 1900 returned for a database null. Shared Insert and
' Update build a record from a full set of values and save it under the current web or thread
' user's name.
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Strongly-typed collection for the E_EmailEnviadoGuia class.
    ''' </summary>
    <Serializable()> _
    Public Class E_EmailEnviadoGuiaCollection
        Inherits ActiveList(Of E_EmailEnviadoGuia, E_EmailEnviadoGuiaCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Narrows the items already held in memory; it runs no query. It removes each item that
        ''' fails an Equals condition in Me.wheres. Items are removed from this same list, so the
        ''' caller's collection is changed in place.
        ''' </summary>
        Public Function Filter() As E_EmailEnviadoGuiaCollection
            ' Walks from the last index down to 0, so removing item i shifts only the items
            ' already checked and no unvisited index is skipped.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As E_EmailEnviadoGuia = Me(i)
                ' Each condition is tested in turn, and the first one that fails decides the
                ' item's fate.
                For Each whereExpression As Where In Me.wheres
                    Dim unmatched As Boolean = False
                    ' GetProperty matches the .NET property name ignoring case. Each Where must
                    ' therefore name the property as it is spelled on the record, apart from case.
                    Dim c As PropertyInfo = item.GetType.GetProperty(whereExpression.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    ' The value is read only through a readable property; a property without a
                    ' getter leaves unmatched False, so the item stays.
                    If c.CanRead Then
                        Dim propertyValue As Object = c.GetValue(item, Nothing)

                        ' Only Comparison.Equals is evaluated here; any other comparison leaves
                        ' unmatched False and keeps the item.
                        Select Case whereExpression.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares runtime types as well as values. For
                                ' example, Ano boxed as Integer 2020 does not equal a parameter
                                ' boxed as Long 2020, so the item would be removed. A null column
                                ' read through Ano is returned as 0, so it matches a parameter of
                                ' 0.
                                If Not Object.Equals(propertyValue, whereExpression.ParameterValue) Then unmatched = True
                        End Select
                    End If
                    ' Removal happens at most once per item, because Exit For stops checking
                    ' further conditions for an item that is already gone.
                    If unmatched Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns the same collection instance so calls can be chained after filtering.
            Return Me
        End Function

    End Class

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the E_EmailEnviadoGuias table.
    ''' </summary>
    <Serializable()> _
    Partial Public Class E_EmailEnviadoGuia
        Inherits ActiveRecord(Of E_EmailEnviadoGuia)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record with the defaults applied by SetDefaults, then marks it new so
        ''' Save inserts it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Takes the defaults from ForceDefaults only when asked. With False, neither SetDefaults
        ''' nor ForceDefaults runs, so columns start unset before MarkNew.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub


        ''' <summary>
        ''' Runs before LoadByKey and LoadByParam in the loading constructors, so any column the
        ''' load does not fill keeps its default.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Sets up the schema, then loads the row whose primary key PK_EmailEnviadoGuia equals
        ''' keyID.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by an arbitrary column; columnName should be one of the Columns strings so it
        ''' names a column in the schema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this first. Because GetTableSchema is guarded by
        ''' IsSchemaInitialized, repeated calls build the table description only while that flag is
        ''' False.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema Accessor"

        ''' <summary>
        ''' Builds the schema on first access when BaseSchema is still Nothing, so shared members
        ''' such as CreateQuery and the typed column accessors work before any instance exists.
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
            ' Once initialized, the schema is shared by every instance and is not rebuilt.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("E_EmailEnviadoGuias", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_EmailEnviadoGuia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The order of Columns.Add calls fixes each column's index. PK_EmailEnviadoGuia is
                ' added first, so PK_EmailEnviadoGuiaColumn reads Schema.Columns(0). Inserting or
                ' reordering a column shifts every typed accessor below.
                colvarPk_EmailEnviadoGuia.ColumnName = "PK_EmailEnviadoGuia"
                colvarPk_EmailEnviadoGuia.DataType = DbType.Int32
                colvarPk_EmailEnviadoGuia.MaxLength = 0
                ' Marked as an identity column with AutoIncrement, so the database assigns the key
                ' on insert and the sole non-nullable column needs no value from the caller.
                colvarPk_EmailEnviadoGuia.AutoIncrement = True
                colvarPk_EmailEnviadoGuia.IsNullable = False
                colvarPk_EmailEnviadoGuia.IsPrimaryKey = True
                colvarPk_EmailEnviadoGuia.IsForeignKey = False
                colvarPk_EmailEnviadoGuia.IsReadOnly = False
                schema.Columns.Add(colvarPk_EmailEnviadoGuia)

                Dim colvarFk_EmailEnviado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The database name is spelled Fk_EmailEnviado, while the guide key below uses
                ' FK_GuiaVencimento; the Columns strings copy each spelling exactly.
                colvarFk_EmailEnviado.ColumnName = "Fk_EmailEnviado"
                colvarFk_EmailEnviado.DataType = DbType.Int32
                colvarFk_EmailEnviado.MaxLength = 0
                colvarFk_EmailEnviado.AutoIncrement = False
                colvarFk_EmailEnviado.IsNullable = True
                colvarFk_EmailEnviado.IsPrimaryKey = False
                colvarFk_EmailEnviado.IsForeignKey = False
                colvarFk_EmailEnviado.IsReadOnly = False
                schema.Columns.Add(colvarFk_EmailEnviado)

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

                Dim colvarFk_GuiaVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The uppercase FK here differs from the property name Fk_GuiaVencimento, and
                ' Filter's case-insensitive lookup still matches the property.
                colvarFk_GuiaVencimento.ColumnName = "FK_GuiaVencimento"
                colvarFk_GuiaVencimento.DataType = DbType.Int32
                colvarFk_GuiaVencimento.MaxLength = 0
                colvarFk_GuiaVencimento.AutoIncrement = False
                colvarFk_GuiaVencimento.IsNullable = True
                colvarFk_GuiaVencimento.IsPrimaryKey = False
                colvarFk_GuiaVencimento.IsForeignKey = False
                colvarFk_GuiaVencimento.IsReadOnly = False
                schema.Columns.Add(colvarFk_GuiaVencimento)

                Dim colvarValorGuia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorGuia.ColumnName = "ValorGuia"
                ' Stored as DbType.Double, so ValorGuia holds a binary floating-point amount, not
                ' a fixed decimal.
                colvarValorGuia.DataType = DbType.Double
                colvarValorGuia.MaxLength = 0
                colvarValorGuia.AutoIncrement = False
                colvarValorGuia.IsNullable = True
                colvarValorGuia.IsPrimaryKey = False
                colvarValorGuia.IsForeignKey = False
                colvarValorGuia.IsReadOnly = False
                schema.Columns.Add(colvarValorGuia)

                Dim colvarNumeroGuia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNumeroGuia.ColumnName = "NumeroGuia"
                colvarNumeroGuia.DataType = DbType.Int32
                colvarNumeroGuia.MaxLength = 0
                colvarNumeroGuia.AutoIncrement = False
                colvarNumeroGuia.IsNullable = True
                colvarNumeroGuia.IsPrimaryKey = False
                colvarNumeroGuia.IsForeignKey = False
                colvarNumeroGuia.IsReadOnly = False
                schema.Columns.Add(colvarNumeroGuia)

                Dim colvarDescricaoGuia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDescricaoGuia.ColumnName = "DescricaoGuia"
                ' AnsiString with MaxLength 255 describes a non-Unicode text column of up to 255
                ' characters; the audit name columns below allow 250 and NomeAnexos 500.
                colvarDescricaoGuia.DataType = DbType.AnsiString
                colvarDescricaoGuia.MaxLength = 255
                colvarDescricaoGuia.AutoIncrement = False
                colvarDescricaoGuia.IsNullable = True
                colvarDescricaoGuia.IsPrimaryKey = False
                colvarDescricaoGuia.IsForeignKey = False
                colvarDescricaoGuia.IsReadOnly = False
                schema.Columns.Add(colvarDescricaoGuia)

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
                colvarCreatedBy.MaxLength = 250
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
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                schema.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                schema.Columns.Add(colvarDeletedBy)

                Dim colvarNomeAnexos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNomeAnexos.ColumnName = "NomeAnexos"
                colvarNomeAnexos.DataType = DbType.AnsiString
                colvarNomeAnexos.MaxLength = 500
                colvarNomeAnexos.AutoIncrement = False
                colvarNomeAnexos.IsNullable = True
                colvarNomeAnexos.IsPrimaryKey = False
                colvarNomeAnexos.IsForeignKey = False
                colvarNomeAnexos.IsReadOnly = False
                schema.Columns.Add(colvarNomeAnexos)

                ' BaseSchema is assigned only after all 15 columns are added, so the Schema
                ' property never hands out a partly built column list.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("E_EmailEnviadoGuias", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"

        ''' <summary>
        ''' Going through Schema means the query can be created before any record instance exists.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Properties"

        ''' <summary>
        ''' The key appears as an XML attribute and is read as a non-nullable Integer, because this
        ''' is the only column declared not nullable.
        ''' </summary>
        <XmlAttribute("Pk_EmailEnviadoGuia")> _
        Public Property Pk_EmailEnviadoGuia() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_EmailEnviadoGuia)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_EmailEnviadoGuia, value)
            End Set
        End Property

        <XmlAttribute("Fk_EmailEnviado")> _
        Public Property Fk_EmailEnviado() As Integer
            Get
                ' The column is nullable, so it is read as Integer? and a database null is
                ' returned as 0. A stored 0 and a null therefore look alike here;
                ' Fk_EmailEnviadoHasValue tells them apart.
                Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_EmailEnviado)
                Return If(varValue.HasValue, varValue.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_EmailEnviado, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_EmailEnviadoHasValue() As Boolean
            Get
                ' True only when the column holds a value; a null read through Fk_EmailEnviado
                ' would still show 0.
                Return GetColumnValue(Of Integer?)(Columns.Fk_EmailEnviado).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Setting False clears the column to null. Setting True writes 0 only when the
                ' column is null; an existing value such as 17 is kept. The value test on the
                ' ElseIf is always True at that point.
                Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_EmailEnviado)
                If Not value Then
                    SetColumnValue(Columns.Fk_EmailEnviado, Nothing)
                ElseIf value And Not varValue.HasValue Then
                    SetColumnValue(Columns.Fk_EmailEnviado, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Ano")> _
        Public Property Ano() As Integer
            Get
                ' As with the other nullable Integers, a null Ano is returned as 0, and
                ' AnoHasValue distinguishes null from a stored 0.
                Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
                Return If(varValue.HasValue, varValue.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Ano, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property AnoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Ano).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
                If Not value Then
                    SetColumnValue(Columns.Ano, Nothing)
                ElseIf value And Not varValue.HasValue Then
                    SetColumnValue(Columns.Ano, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Mes")> _
        Public Property Mes() As Integer
            Get
                ' Mes follows the same pattern: a null month reads as 0.
                Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
                Return If(varValue.HasValue, varValue.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Mes, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property MesHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Mes).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
                If Not value Then
                    SetColumnValue(Columns.Mes, Nothing)
                ElseIf value And Not varValue.HasValue Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_GuiaVencimento")> _
        Public Property Fk_GuiaVencimento() As Integer
            Get
                ' A null FK_GuiaVencimento reads as 0.
                Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_GuiaVencimento)
                Return If(varValue.HasValue, varValue.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_GuiaVencimento, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_GuiaVencimentoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_GuiaVencimento).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_GuiaVencimento)
                If Not value Then
                    SetColumnValue(Columns.Fk_GuiaVencimento, Nothing)
                ElseIf value And Not varValue.HasValue Then
                    SetColumnValue(Columns.Fk_GuiaVencimento, 0)
                End If
            End Set
        End Property

        <XmlAttribute("ValorGuia")> _
        Public Property ValorGuia() As Double
            Get
                Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.ValorGuia)
                ' A null ValorGuia is returned as 0.0, so a missing amount and a zero amount look
                ' the same unless ValorGuiaHasValue is checked.
                Return If(varValue.HasValue, varValue.Value, 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorGuia, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ValorGuiaHasValue() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.ValorGuia).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.ValorGuia)
                If Not value Then
                    SetColumnValue(Columns.ValorGuia, Nothing)
                ElseIf value And Not varValue.HasValue Then
                    ' Turning the flag on for a null amount writes 0.0; an existing amount is left
                    ' unchanged.
                    SetColumnValue(Columns.ValorGuia, 0)
                End If
            End Set
        End Property

        <XmlAttribute("NumeroGuia")> _
        Public Property NumeroGuia() As Integer
            Get
                Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroGuia)
                ' A null NumeroGuia reads as 0.
                Return If(varValue.HasValue, varValue.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumeroGuia, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property NumeroGuiaHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.NumeroGuia).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroGuia)
                If Not value Then
                    SetColumnValue(Columns.NumeroGuia, Nothing)
                ElseIf value And Not varValue.HasValue Then
                    SetColumnValue(Columns.NumeroGuia, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DescricaoGuia")> _
        Public Property DescricaoGuia() As String
            Get
                ' String columns have no HasValue pair; a database null comes back as whatever
                ' GetColumnValue returns for it.
                Return GetColumnValue(Of String)(Columns.DescricaoGuia)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DescricaoGuia, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim varValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                ' A null CreatedOn is returned as 1 January 1900, not DateTime.MinValue, so
                ' callers comparing against MinValue will not detect a missing date.
                Return If(varValue.HasValue, varValue.Value, New DateTime(1900, 1, 1))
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
                Dim varValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not varValue.HasValue Then
                    ' Turning CreatedOnHasValue on for a null column stores 1 January 1900, the
                    ' same date the getter returns for null.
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
                Dim varValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                ' ModifiedOn uses the same 1 January 1900 value for a database null.
                Return If(varValue.HasValue, varValue.Value, New DateTime(1900, 1, 1))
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
                Dim varValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not varValue.HasValue Then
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

        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim varValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                ' DeletedOn also reads as 1 January 1900 when null; DeletedOnHasValue is the only
                ' way to tell a record that has no deletion date.
                Return If(varValue.HasValue, varValue.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim varValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not varValue.HasValue Then
                    ' Turning DeletedOnHasValue on for a null column writes 1 January 1900 rather
                    ' than the current time.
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

        <XmlAttribute("NomeAnexos")> _
        Public Property NomeAnexos() As String
            Get
                ' NomeAnexos allows up to 500 characters by the schema above.
                Return GetColumnValue(Of String)(Columns.NomeAnexos)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NomeAnexos, value)
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' Every numeric and date parameter is non-nullable and goes through the plain setters, so
        ''' a row created here never has those columns null. For example, DeletedOn always receives
        ''' the passed date, and 1900-01-01 is stored as that date, not as null. The primary key is
        ''' not set; it is left to the identity column.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_EmailEnviado As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varFk_GuiaVencimento As Integer, ByVal varValorGuia As Double, ByVal varNumeroGuia As Integer, ByVal varDescricaoGuia As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varNomeAnexos As String)
            Dim newItem As New E_EmailEnviadoGuia()
            newItem.Fk_EmailEnviado = varFk_EmailEnviado
            newItem.Ano = varAno
            newItem.Mes = varMes
            newItem.Fk_GuiaVencimento = varFk_GuiaVencimento
            newItem.ValorGuia = varValorGuia
            newItem.NumeroGuia = varNumeroGuia
            newItem.DescricaoGuia = varDescricaoGuia
            newItem.CreatedOn = varCreatedOn
            newItem.CreatedBy = varCreatedBy
            newItem.ModifiedOn = varModifiedOn
            newItem.ModifiedBy = varModifiedBy
            newItem.DeletedOn = varDeletedOn
            newItem.DeletedBy = varDeletedBy
            newItem.NomeAnexos = varNomeAnexos

            ' Save receives the user name of the web request when one exists, and otherwise the
            ' name of the principal on the current thread.
            If System.Web.HttpContext.Current IsNot Nothing Then
                newItem.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else : newItem.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Builds a fresh record from the arguments without loading the stored row first. Every
        ''' column is written, including CreatedOn and CreatedBy, so a caller must pass the current
        ''' values of columns it does not mean to change.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_EmailEnviadoGuia As Integer, ByVal varFk_EmailEnviado As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varFk_GuiaVencimento As Integer, ByVal varValorGuia As Double, ByVal varNumeroGuia As Integer, ByVal varDescricaoGuia As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varNomeAnexos As String)
            Dim isExisting As New E_EmailEnviadoGuia()
            ' The key must be set, because it identifies the row that Save updates.
            isExisting.Pk_EmailEnviadoGuia = varPk_EmailEnviadoGuia
            isExisting.Fk_EmailEnviado = varFk_EmailEnviado
            isExisting.Ano = varAno
            isExisting.Mes = varMes
            isExisting.Fk_GuiaVencimento = varFk_GuiaVencimento
            isExisting.ValorGuia = varValorGuia
            isExisting.NumeroGuia = varNumeroGuia
            isExisting.DescricaoGuia = varDescricaoGuia
            isExisting.CreatedOn = varCreatedOn
            isExisting.CreatedBy = varCreatedBy
            isExisting.ModifiedOn = varModifiedOn
            isExisting.ModifiedBy = varModifiedBy
            isExisting.DeletedOn = varDeletedOn
            isExisting.DeletedBy = varDeletedBy
            isExisting.NomeAnexos = varNomeAnexos
            ' Clearing IsNew after the constructor's MarkNew makes Save treat the record as an
            ' existing row, not as a new insert.
            isExisting.IsNew = False
            ' Uses the same identity choice as Insert: the web user when a request is present, or
            ' the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                isExisting.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else : isExisting.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Each accessor returns a column by position, not by name, so these indexes must follow
        ''' the order of Columns.Add in GetTableSchema, from 0 for PK_EmailEnviadoGuia to 14 for
        ''' NomeAnexos.
        ''' </summary>
        Public Shared ReadOnly Property Pk_EmailEnviadoGuiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EmailEnviadoColumn() As TableSchema.TableColumn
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

        Public Shared ReadOnly Property Fk_GuiaVencimentoColumn() As TableSchema.TableColumn
            Get
                ' Index 4 is FK_GuiaVencimento, the fifth column added.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property ValorGuiaColumn() As TableSchema.TableColumn
            Get
                ' Index 5 is ValorGuia, the Double column.
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroGuiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoGuiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 8 is CreatedOn, the first of the six audit columns added from CreatedOn
                ' through DeletedBy.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property NomeAnexosColumn() As TableSchema.TableColumn
            Get
                ' Index 14 is NomeAnexos, the last column added; it matches the count of 15
                ' columns.
                Return Schema.Columns(14)
            End Get
        End Property

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Holds the database column names as shared strings for use with GetColumnValue,
        ''' SetColumnValue and LoadByParam. Each string must equal the ColumnName given in
        ''' GetTableSchema.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer

            ''' <summary>
            ''' The uppercase PK matches the schema's column name, not the property name
            ''' Pk_EmailEnviadoGuia.
            ''' </summary>
            Public Shared Pk_EmailEnviadoGuia As String = "PK_EmailEnviadoGuia"
            Public Shared Fk_EmailEnviado As String = "Fk_EmailEnviado"
            Public Shared Ano As String = "Ano"
            Public Shared Mes As String = "Mes"
            ''' <summary>
            ''' The value FK_GuiaVencimento keeps the schema's spelling, although the field name is
            ''' Fk_GuiaVencimento.
            ''' </summary>
            Public Shared Fk_GuiaVencimento As String = "FK_GuiaVencimento"
            Public Shared ValorGuia As String = "ValorGuia"
            Public Shared NumeroGuia As String = "NumeroGuia"
            Public Shared DescricaoGuia As String = "DescricaoGuia"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
            ''' <summary>
            ''' These fields are Shared but not ReadOnly, so assigning to one would change the
            ''' column name used by every property that reads it.
            ''' </summary>
            Public Shared NomeAnexos As String = "NomeAnexos"

        End Structure

#End Region

    End Class
End Namespace
