' Maps one row of the VencGratificacoes table in the dbo schema onto an ActiveRecord object, using
' the provider registered as SubSonicProviderVencimentosP. A shared table schema is built once,
' lazily, by GetTableSchema, stored in BaseSchema and registered with the provider; every
' constructor, the Schema property and the typed column accessors all pass through that step
' first. Instance properties read and write column values by the names held in the Columns
' structure. For each nullable numeric or date column there is a value property that turns NULL
' into a fixed fallback and a companion HasValue flag that tells NULL apart from that fallback.
' The shared Insert and Update helpers build an instance from flat arguments and save it under the
' current web or thread user name.
Imports System.Data.Common
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Threading
Imports System.Web
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
    ''' <summary>
    ''' ActiveRecord class that wraps the VencGratificacoes table.
    ''' </summary>
    <Serializable()>
    Public Class VencGratificaco
        Inherits ActiveRecord(Of VencGratificaco)

#Region ".ctors and Default Settings"


        ''' <summary>
        ''' Builds a new, unsaved row: the schema is ensured first so that SetDefaults and later
        ''' column access have column definitions to work against, then the record is flagged as
        ''' new.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            ' Marking the record new last means a later Save goes down the insert path, even
            ' though SetDefaults has already written column values.
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is False, neither SetDefaults nor ForceDefaults runs, so the
        ''' record starts with no default values applied at all, unlike the parameterless
        ''' constructor.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ' ForceDefaults is called only on request, and the schema must already be set up
                ' because the defaults come from the column definitions.
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' A thin wrapper, so that the three constructors that apply defaults all route through one
        ''' place.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key; defaults are applied before the load, so any
        ''' column the load does not fill keeps its default value.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            ' No MarkNew call here, so whether the record counts as new after this constructor is
            ' left to LoadByKey.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row whose column columnName equals columnValue; columnName should match one of
        ''' the strings in the Columns structure.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared and protected so that the constructors and the Schema property share a single
        ''' entry point into schema setup.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Lazy accessor for the shared table schema: the first caller to find BaseSchema empty
        ''' triggers the build, and later callers get the same cached object.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' This check makes static use possible without ever creating an instance, for
                ' example CreateQuery or IdColumn called first.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Describes the table column by column, caches the result in BaseSchema and registers it
        ''' with the provider; the order in which columns are added fixes their positions, which the
        ''' typed column accessors below depend on.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' The IsSchemaInitialized guard makes repeated calls cheap and keeps the column
            ' collection from being built or registered more than once.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("VencGratificacoes", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                ' The column collection starts empty and is filled in this order: ID at index 0 up
                ' to DeletedBy at index 14, fifteen columns in all.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'Columns
                Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' ID is the only primary key, is auto-incremented and is the only column declared
                ' not nullable, so its value comes from the database on insert.
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False
                schema.Columns.Add(colvarId)

                ' IDVencimento and the other Int32 columns up to IDTipo are nullable; this is why
                ' their properties below come in pairs with a HasValue flag.
                Dim colvarIDVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarIDVencimento.ColumnName = "IDVencimento"
                colvarIDVencimento.DataType = DbType.Int32
                colvarIDVencimento.MaxLength = 0
                colvarIDVencimento.AutoIncrement = False
                colvarIDVencimento.IsNullable = True
                colvarIDVencimento.IsPrimaryKey = False
                colvarIDVencimento.IsForeignKey = False
                colvarIDVencimento.IsReadOnly = False
                schema.Columns.Add(colvarIDVencimento)

                Dim colvarIDFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarIDFuncionario.ColumnName = "IDFuncionario"
                colvarIDFuncionario.DataType = DbType.Int32
                colvarIDFuncionario.MaxLength = 0
                colvarIDFuncionario.AutoIncrement = False
                colvarIDFuncionario.IsNullable = True
                colvarIDFuncionario.IsPrimaryKey = False
                colvarIDFuncionario.IsForeignKey = False
                colvarIDFuncionario.IsReadOnly = False
                schema.Columns.Add(colvarIDFuncionario)

                Dim colvarAnoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoCivil.ColumnName = "AnoCivil"
                colvarAnoCivil.DataType = DbType.Int32
                colvarAnoCivil.MaxLength = 0
                colvarAnoCivil.AutoIncrement = False
                colvarAnoCivil.IsNullable = True
                colvarAnoCivil.IsPrimaryKey = False
                colvarAnoCivil.IsForeignKey = False
                colvarAnoCivil.IsReadOnly = False
                schema.Columns.Add(colvarAnoCivil)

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

                ' ValorFixo, ValorFixoR and Valor are nullable doubles, handled the same way as
                ' the nullable integers but with Double? reads.
                Dim colvarValorFixo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorFixo.ColumnName = "ValorFixo"
                colvarValorFixo.DataType = DbType.Double
                colvarValorFixo.MaxLength = 0
                colvarValorFixo.AutoIncrement = False
                colvarValorFixo.IsNullable = True
                colvarValorFixo.IsPrimaryKey = False
                colvarValorFixo.IsForeignKey = False
                colvarValorFixo.IsReadOnly = False
                schema.Columns.Add(colvarValorFixo)

                Dim colvarValorFixoR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorFixoR.ColumnName = "ValorFixoR"
                colvarValorFixoR.DataType = DbType.Double
                colvarValorFixoR.MaxLength = 0
                colvarValorFixoR.AutoIncrement = False
                colvarValorFixoR.IsNullable = True
                colvarValorFixoR.IsPrimaryKey = False
                colvarValorFixoR.IsForeignKey = False
                colvarValorFixoR.IsReadOnly = False
                schema.Columns.Add(colvarValorFixoR)

                Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValor.ColumnName = "Valor"
                colvarValor.DataType = DbType.Double
                colvarValor.MaxLength = 0
                colvarValor.AutoIncrement = False
                colvarValor.IsNullable = True
                colvarValor.IsPrimaryKey = False
                colvarValor.IsForeignKey = False
                colvarValor.IsReadOnly = False
                schema.Columns.Add(colvarValor)

                Dim colvarIDTipo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarIDTipo.ColumnName = "IDTipo"
                colvarIDTipo.DataType = DbType.Int32
                colvarIDTipo.MaxLength = 0
                colvarIDTipo.AutoIncrement = False
                colvarIDTipo.IsNullable = True
                colvarIDTipo.IsPrimaryKey = False
                colvarIDTipo.IsForeignKey = False
                colvarIDTipo.IsReadOnly = False
                schema.Columns.Add(colvarIDTipo)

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

                ' CreatedBy, ModifiedBy and DeletedBy are non-Unicode strings capped at 100
                ' characters, and they have no HasValue companion.
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 100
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
                colvarModifiedBy.MaxLength = 100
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
                colvarDeletedBy.MaxLength = 100
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                schema.Columns.Add(colvarDeletedBy)

                ' BaseSchema is set before the provider registration, so the Schema property
                ' already sees a value while AddSchema is running.
                BaseSchema = schema
                'Adding this Table to the Db, so we can reference it off the Db instance
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencGratificacoes", schema)
            End If
        End Sub

        ''' <summary>
        ''' Going through Schema rather than BaseSchema makes sure the table definition exists
        ''' before the Query is built.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' The key is read as a plain Integer; on a new, unsaved record its value depends on what
        ''' GetColumnValue returns for an unset key.
        ''' </summary>
        <XmlAttribute("Id")>
        Public Property Id As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set
                SetColumnValue(Columns.Id, Value)
            End Set
        End Property


        ''' <summary>
        ''' Reads the column as Integer? and collapses NULL to 0, so a stored 0 and a NULL both read
        ''' back as 0; use IDVencimentoHasValue to tell them apart.
        ''' </summary>
        <XmlAttribute("IDVencimento")>
        Public Property IDVencimento As Integer
            Get
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.IDVencimento)
                ' In VB, If with Nothing and an Integer has the type Integer, so Nothing here
                ' becomes 0 rather than a null result.
                Return If(tempValue Is Nothing, Nothing, tempValue.Value)
            End Get
            Set
                SetColumnValue(Columns.IDVencimento, Value)
            End Set
        End Property

        ''' <summary>
        ''' Not serialized to XML, so after an XML round trip a NULL column comes back as the 0 that
        ''' the value property wrote out.
        ''' </summary>
        <XmlIgnore()>
        Public Property IDVencimentoHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.IDVencimento) IsNot Nothing, True, False)
            End Get
            Set
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.IDVencimento)
                ' False always clears the column to NULL, whatever it held before.
                If Value = False Then
                    SetColumnValue(Columns.IDVencimento, Nothing)
                ElseIf Value = True And tempValue Is Nothing Then
                    ' True only fills in 0 when the column is NULL; an existing value is left
                    ' alone. Example: with IDVencimento at 7, setting the flag to True keeps 7,
                    ' while with NULL it becomes 0.
                    SetColumnValue(Columns.IDVencimento, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Same NULL to 0 reading as IDVencimento; any assignment here stores a non-null value, so
        ''' the column can only go back to NULL through IDFuncionarioHasValue.
        ''' </summary>
        <XmlAttribute("IDFuncionario")>
        Public Property IDFuncionario As Integer
            Get
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
                Return If(tempValue Is Nothing, Nothing, tempValue.Value)
            End Get
            Set
                SetColumnValue(Columns.IDFuncionario, Value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property IDFuncionarioHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.IDFuncionario) IsNot Nothing, True, False)
            End Get
            Set
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
                If Value = False Then
                    SetColumnValue(Columns.IDFuncionario, Nothing)
                ElseIf Value = True And tempValue Is Nothing Then
                    SetColumnValue(Columns.IDFuncionario, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' AnoCivil follows the same pattern: NULL reads as 0 and every assignment stores a
        ''' non-null integer.
        ''' </summary>
        <XmlAttribute("AnoCivil")>
        Public Property AnoCivil As Integer
            Get
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.AnoCivil)
                Return If(tempValue Is Nothing, Nothing, tempValue.Value)
            End Get
            Set
                SetColumnValue(Columns.AnoCivil, Value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property AnoCivilHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.AnoCivil) IsNot Nothing, True, False)
            End Get
            Set
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.AnoCivil)
                If Value = False Then
                    SetColumnValue(Columns.AnoCivil, Nothing)
                ElseIf Value = True And tempValue Is Nothing Then
                    SetColumnValue(Columns.AnoCivil, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Example: with Mes NULL, Mes returns 0 and MesHasValue returns False; after Mes = 5 both
        ''' change to 5 and True; after MesHasValue = False, Mes reads 0 again.
        ''' </summary>
        <XmlAttribute("Mes")>
        Public Property Mes As Integer
            Get
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
                Return If(tempValue Is Nothing, Nothing, tempValue.Value)
            End Get
            Set
                SetColumnValue(Columns.Mes, Value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property MesHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Mes) IsNot Nothing, True, False)
            End Get
            Set
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
                If Value = False Then
                    SetColumnValue(Columns.Mes, Nothing)
                ElseIf Value = True And tempValue Is Nothing Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' A NULL ValorFixo reads as 0.0, the same as a stored zero; check ValorFixoHasValue when
        ''' the difference matters.
        ''' </summary>
        <XmlAttribute("ValorFixo")>
        Public Property ValorFixo As Double
            Get
                Dim tempValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
                ' Because of the If typing rule, Nothing turns into 0.0 of type Double here.
                Return If(tempValue Is Nothing, Nothing, tempValue.Value)
            End Get
            Set
                SetColumnValue(Columns.ValorFixo, Value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property ValorFixoHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.ValorFixo) IsNot Nothing, True, False)
            End Get
            Set
                ' The flag setter for ValorFixo mirrors the integer version: False writes NULL,
                ' and True writes 0 only when the current value is NULL.
                Dim tempValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
                If Value = False Then
                    SetColumnValue(Columns.ValorFixo, Nothing)
                ElseIf Value = True And tempValue Is Nothing Then
                    SetColumnValue(Columns.ValorFixo, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' ValorFixoR reads NULL as 0.0, the same as ValorFixo.
        ''' </summary>
        <XmlAttribute("ValorFixoR")>
        Public Property ValorFixoR As Double
            Get
                Dim tempValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
                Return If(tempValue Is Nothing, Nothing, tempValue.Value)
            End Get
            Set
                SetColumnValue(Columns.ValorFixoR, Value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property ValorFixoRHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.ValorFixoR) IsNot Nothing, True, False)
            End Get
            Set
                Dim tempValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
                If Value = False Then
                    SetColumnValue(Columns.ValorFixoR, Nothing)
                ElseIf Value = True And tempValue Is Nothing Then
                    SetColumnValue(Columns.ValorFixoR, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Valor reads NULL as 0.0, and any assignment makes ValorHasValue True.
        ''' </summary>
        <XmlAttribute("Valor")>
        Public Property Valor As Double
            Get
                Dim tempValue As Double? = GetColumnValue(Of Double?)(Columns.Valor)
                Return If(tempValue Is Nothing, Nothing, tempValue.Value)
            End Get
            Set
                SetColumnValue(Columns.Valor, Value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property ValorHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.Valor) IsNot Nothing, True, False)
            End Get
            Set
                Dim tempValue As Double? = GetColumnValue(Of Double?)(Columns.Valor)
                If Value = False Then
                    SetColumnValue(Columns.Valor, Nothing)
                ElseIf Value = True And tempValue Is Nothing Then
                    SetColumnValue(Columns.Valor, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' IDTipo reads NULL as 0; assigning 0 explicitly and leaving it NULL look the same through
        ''' this property.
        ''' </summary>
        <XmlAttribute("IDTipo")>
        Public Property IDTipo As Integer
            Get
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.IDTipo)
                Return If(tempValue Is Nothing, Nothing, tempValue.Value)
            End Get
            Set
                SetColumnValue(Columns.IDTipo, Value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property IDTipoHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.IDTipo) IsNot Nothing, True, False)
            End Get
            Set
                Dim tempValue As Integer? = GetColumnValue(Of Integer?)(Columns.IDTipo)
                If Value = False Then
                    SetColumnValue(Columns.IDTipo, Nothing)
                ElseIf Value = True And tempValue Is Nothing Then
                    SetColumnValue(Columns.IDTipo, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' NULL is reported as 1 January 1900 instead of DateTime.MinValue, so code that compares
        ''' dates must treat that date as "no value" or check CreatedOnHasValue.
        ''' </summary>
        <XmlAttribute("CreatedOn")>
        Public Property CreatedOn As DateTime
            Get
                Dim tempValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                Return If(tempValue Is Nothing, New DateTime(1900, 1, 1), tempValue.Value)
            End Get
            Set
                SetColumnValue(Columns.CreatedOn, Value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a NULL CreatedOn writes 1 January 1900, the same value the getter shows
        ''' for NULL, so the getter result does not change but the column is no longer NULL.
        ''' </summary>
        <XmlIgnore()>
        Public Property CreatedOnHasValue As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing, True, False)
            End Get
            Set
                Dim tempValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Value = False Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf Value = True And tempValue Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property


        ''' <summary>
        ''' Strings are passed straight through with no fallback and no HasValue flag; a NULL column
        ''' reaches the caller as whatever GetColumnValue returns for it.
        ''' </summary>
        <XmlAttribute("CreatedBy")>
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set
                SetColumnValue(Columns.CreatedBy, Value)
            End Set
        End Property


        ''' <summary>
        ''' ModifiedOn shares the 1900-01-01 fallback for NULL with the other date columns.
        ''' </summary>
        <XmlAttribute("ModifiedOn")>
        Public Property ModifiedOn As DateTime
            Get
                Dim tempValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                Return If(tempValue Is Nothing, New DateTime(1900, 1, 1), tempValue.Value)
            End Get
            Set
                SetColumnValue(Columns.ModifiedOn, Value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property ModifiedOnHasValue As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing, True, False)
            End Get
            Set
                ' As with CreatedOn, True writes the 1900 date only when ModifiedOn is NULL, and
                ' False clears it.
                Dim tempValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Value = False Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf Value = True And tempValue Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property


        <XmlAttribute("ModifiedBy")>
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set
                SetColumnValue(Columns.ModifiedBy, Value)
            End Set
        End Property


        ''' <summary>
        ''' DeletedOn reads NULL as 1 January 1900; DeletedOnHasValue is the way to test whether the
        ''' column really holds a date.
        ''' </summary>
        <XmlAttribute("DeletedOn")>
        Public Property DeletedOn As DateTime
            Get
                Dim tempValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                Return If(tempValue Is Nothing, New DateTime(1900, 1, 1), tempValue.Value)
            End Get
            Set
                SetColumnValue(Columns.DeletedOn, Value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property DeletedOnHasValue As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.DeletedOn) IsNot Nothing, True, False)
            End Get
            Set
                Dim tempValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If Value = False Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf Value = True And tempValue Is Nothing Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property


        ''' <summary>
        ''' Pass-through string column, limited by the schema to 100 characters.
        ''' </summary>
        <XmlAttribute("DeletedBy")>
        Public Property DeletedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set
                SetColumnValue(Columns.DeletedBy, Value)
            End Set
        End Property


#End Region

#Region "Log Insert and Update"


        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(varIDVencimento As Integer, varIDFuncionario As Integer, varAnoCivil As Integer, varMes As Integer, varValorFixo As Double, varValorFixoR As Double, varValor As Double, varIDTipo As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
            ' Creates a new instance through the parameterless constructor, so defaults are
            ' applied and the record is marked new before the arguments overwrite them.
            Dim item As VencGratificaco = New VencGratificaco()

            ' Every nullable column gets a non-null value here, because the parameters are plain
            ' Integer, Double and DateTime; a column can only be stored as NULL through an
            ' instance and its HasValue flag.
            item.IDVencimento = varIDVencimento
            item.IDFuncionario = varIDFuncionario
            item.AnoCivil = varAnoCivil
            item.Mes = varMes
            item.ValorFixo = varValorFixo
            item.ValorFixoR = varValorFixoR
            item.Valor = varValor
            item.IDTipo = varIDTipo
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' Inside a web request the request user's name is used; otherwise, as in a service or
            ' batch run, the name comes from the thread's current principal.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(varId As Integer, varIDVencimento As Integer, varIDFuncionario As Integer, varAnoCivil As Integer, varMes As Integer, varValorFixo As Double, varValorFixoR As Double, varValor As Double, varIDTipo As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
            ' Builds a fresh, unloaded instance instead of loading the existing row, so every
            ' column of the row with Id = varId is written from these arguments, including the
            ' audit columns.
            Dim item As VencGratificaco = New VencGratificaco()

            item.Id = varId
            item.IDVencimento = varIDVencimento
            item.IDFuncionario = varIDFuncionario
            item.AnoCivil = varAnoCivil
            item.Mes = varMes
            item.ValorFixo = varValorFixo
            item.ValorFixoR = varValorFixoR
            item.Valor = varValor
            item.IDTipo = varIDTipo
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            ' IsNew must be cleared after the constructor has marked the record new; otherwise
            ' Save would try an insert for a row that already exists.
            item.IsNew = False

            ' Same choice of user name as Insert: HttpContext when present, the thread principal
            ' otherwise.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"
        ''' <summary>
        ''' Returns the column by position, not by name, so it stays correct only while
        ''' GetTableSchema adds ID first; the call to Schema also builds the schema on first use.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                ' Index 0 matches the first Add in GetTableSchema; the accessors below follow
                ' indexes 1 through 14 in the same order.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ValorFixoRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property IDTipoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property


#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the column names that the property accessors use to look up values; each string
        ''' must match a ColumnName set in GetTableSchema, or reads and writes will miss the column.
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            ''' <summary>
            ''' Shared fields, so they are read as Columns.Id without creating an instance of the
            ''' structure.
            ''' </summary>
            Public Shared Id As String = "ID"
            Public Shared IDVencimento As String = "IDVencimento"
            Public Shared IDFuncionario As String = "IDFuncionario"
            Public Shared AnoCivil As String = "AnoCivil"
            Public Shared Mes As String = "Mes"
            Public Shared ValorFixo As String = "ValorFixo"
            Public Shared ValorFixoR As String = "ValorFixoR"
            Public Shared Valor As String = "Valor"
            Public Shared IDTipo As String = "IDTipo"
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
