' Maps one row of the T_DetalhesCircuito table to a SubSonic ActiveRecord object and gives a typed
' list of such records that can be filtered in memory. The table schema is built once, in code,
' cached in BaseSchema and registered with the provider. Each constructor builds that schema
' before it applies defaults or loads data. Every typed property reads and writes its column by
' the name held in the Columns structure. The shared Insert and Update methods fill a fresh record
' and save it under the name of the current web user or, outside a web request, of the current
' thread principal.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
    '''<summary>
    ''' Colleção tipada de uma lista de objetos DetalhesCircuito.
    '''</summary>
    <Serializable()> _
    Public Class DetalhesCircuitoCollection
        Inherits ActiveList(Of DetalhesCircuito, DetalhesCircuitoCollection)
        ''' <summary>
        ''' The constructor is empty, so a new list holds no items and no criteria until callers add
        ''' them through the inherited ActiveList members.
        ''' </summary>
        Public Sub New()
        End Sub
        '-----------------------------------------
        ' Helper Methods
        '-----------------------------------------
        ' wanted to keep the inline comparison methods here (vs. having them in ActiveList), since they are somewhat wordy
        ' hopefully this will not cause designer code any problems we haven't yet foreseen
        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>List(Of DetalhesCircuito)</returns>
        Public Function Filter() As DetalhesCircuitoCollection
            ' The loop runs from the last index down to zero, so removing item i only shifts
            ' entries that have already been checked. For example, with three items whose Numero
            ' is 1, 2 and 1 and a Numero = 1 criterion, i=2 keeps its item, i=1 removes its item,
            ' and i=0 still points at the first item.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As DetalhesCircuito = Me(i)
                ' Each criterion in the inherited wheres list must pass for an item to stay. With
                ' no criteria the collection comes back unchanged.
                For Each w As Where In wheres
                    Dim remove As Boolean = False
                    ' The lookup is by property name, so each criterion's ColumnName must match a
                    ' public property of DetalhesCircuito exactly. Names from the Columns
                    ' structure meet this rule.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName)
                    If pi.CanRead Then
                        Dim columnValue As Object = pi.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case Comparison.Equals
                                ' Only the Equals comparison is tested. Criteria with any other
                                ' comparison never remove an item. Object.Equals also compares
                                ' types, so an Integer column checked against a Long parameter of
                                ' the same number counts as unequal and the item is removed.
                                If Not Object.Equals(columnValue, w.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    ' The first failing criterion removes the item, and Exit For skips the
                    ' remaining criteria for it, because the item has already left the list.
                    If remove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' The same instance is returned after it has been changed in place, not a filtered
            ' copy, so the caller's original list is also reduced.
            Return Me
        End Function
    End Class

    ''' <summary>
    ''' Um objeto DetalhesCircuito neste momento da vida de sua aplicação.
    ''' </summary>
    <Serializable()> _
    Public Class DetalhesCircuito
        Inherits ActiveRecord(Of DetalhesCircuito)

#Region ".ctors e outros de inicialização"
        ''' <summary>
        ''' A record created for insertion gets SetDefaults values and is marked new, so the next
        ''' Save inserts a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' This constructor skips SetDefaults. Database defaults are forced only when the flag is
        ''' True. In either case the record is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub


        ''' <summary>
        ''' This is a single place from which every loading and default-setting constructor applies
        ''' defaults before any data is read.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' The schema is built and defaults applied before LoadByKey, so the loaded values
        ''' overwrite the defaults. This constructor does not call MarkNew, unlike the two
        ''' constructors above.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' This constructor works like the key constructor, but it loads by one column name and
        ''' value passed to LoadByParam.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' All constructors call this first, because the property accessors and loads need the
        ''' schema to be present.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Configurações do esquema e consulta"

        ''' <summary>
        ''' The schema is built lazily on first access. Shared members such as CreateQuery and the
        ''' typed column properties therefore work even before any instance has been constructed.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema is checked here, while GetTableSchema checks IsSchemaInitialized, so
                ' this getter calls SetSQLProps whenever BaseSchema is still Nothing.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' The order in which columns are added below fixes their positions in schema.Columns. The
        ''' typed column properties further down read those positions by index.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("T_DetalhesCircuito", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                Dim colvarPkDetalhesCircuito As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkDetalhesCircuito.ColumnName = "Pk_DetalhesCircuito"
                colvarPkDetalhesCircuito.DataType = DbType.Int32
                colvarPkDetalhesCircuito.MaxLength = 0
                ' The key is auto-incremented, so an inserted record gets its Pk_DetalhesCircuito
                ' from the database rather than from the caller.
                colvarPkDetalhesCircuito.AutoIncrement = True
                colvarPkDetalhesCircuito.IsNullable = False
                colvarPkDetalhesCircuito.IsPrimaryKey = True
                colvarPkDetalhesCircuito.IsForeignKey = False
                colvarPkDetalhesCircuito.IsReadOnly = False
                schema.Columns.Add(colvarPkDetalhesCircuito)
                Dim colvarNumero As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNumero.ColumnName = "Numero"
                colvarNumero.DataType = DbType.Int32
                colvarNumero.MaxLength = 0
                colvarNumero.AutoIncrement = False
                colvarNumero.IsNullable = False
                colvarNumero.IsPrimaryKey = False
                colvarNumero.IsForeignKey = False
                colvarNumero.IsReadOnly = False
                ' DefaultSetting holds the default expression as the database reports it, as text.
                ' Here it is a zero literal in parentheses.
                colvarNumero.DefaultSetting = "((0))"
                schema.Columns.Add(colvarNumero)
                Dim colvarPercurso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPercurso.ColumnName = "Percurso"
                ' AnsiString with MaxLength 200 describes a non-Unicode text column of up to 200
                ' characters.
                colvarPercurso.DataType = DbType.AnsiString
                colvarPercurso.MaxLength = 200
                colvarPercurso.AutoIncrement = False
                colvarPercurso.IsNullable = False
                colvarPercurso.IsPrimaryKey = False
                colvarPercurso.IsForeignKey = False
                colvarPercurso.IsReadOnly = False
                schema.Columns.Add(colvarPercurso)
                Dim colvarTipoVeiculo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTipoVeiculo.ColumnName = "TipoVeiculo"
                colvarTipoVeiculo.DataType = DbType.AnsiString
                colvarTipoVeiculo.MaxLength = 200
                colvarTipoVeiculo.AutoIncrement = False
                colvarTipoVeiculo.IsNullable = False
                colvarTipoVeiculo.IsPrimaryKey = False
                colvarTipoVeiculo.IsForeignKey = False
                colvarTipoVeiculo.IsReadOnly = False
                schema.Columns.Add(colvarTipoVeiculo)
                Dim colvarLotacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarLotacao.ColumnName = "Lotacao"
                colvarLotacao.DataType = DbType.Int32
                colvarLotacao.MaxLength = 0
                colvarLotacao.AutoIncrement = False
                colvarLotacao.IsNullable = False
                colvarLotacao.IsPrimaryKey = False
                colvarLotacao.IsForeignKey = False
                colvarLotacao.IsReadOnly = False
                colvarLotacao.DefaultSetting = "((0))"
                schema.Columns.Add(colvarLotacao)
                Dim colvarFkEmpresa As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkEmpresa.ColumnName = "Fk_Empresa"
                colvarFkEmpresa.DataType = DbType.Int32
                colvarFkEmpresa.MaxLength = 0
                colvarFkEmpresa.AutoIncrement = False
                colvarFkEmpresa.IsNullable = False
                colvarFkEmpresa.IsPrimaryKey = False
                colvarFkEmpresa.IsForeignKey = True
                colvarFkEmpresa.IsReadOnly = False
                colvarFkEmpresa.DefaultSetting = "((0))"

                ' ForeignKeyTableName links Fk_Empresa to T_Empresa. The Empresa property below
                ' follows the same link through Empresa.FetchByID.
                colvarFkEmpresa.ForeignKeyTableName = "T_Empresa"
                schema.Columns.Add(colvarFkEmpresa)
                Dim colvarFkTipoCircuito As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkTipoCircuito.ColumnName = "Fk_TipoCircuito"
                colvarFkTipoCircuito.DataType = DbType.Int32
                colvarFkTipoCircuito.MaxLength = 0
                colvarFkTipoCircuito.AutoIncrement = False
                colvarFkTipoCircuito.IsNullable = False
                colvarFkTipoCircuito.IsPrimaryKey = False
                colvarFkTipoCircuito.IsForeignKey = True
                colvarFkTipoCircuito.IsReadOnly = False
                colvarFkTipoCircuito.DefaultSetting = "((0))"

                ' Fk_TipoCircuito is linked to T_TipoCircuito. The TipoCircuito property resolves
                ' it.
                colvarFkTipoCircuito.ForeignKeyTableName = "T_TipoCircuito"
                schema.Columns.Add(colvarFkTipoCircuito)
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = False
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                ' getdate() is the SQL Server function for the current date and time, kept here as
                ' the column's default expression text.
                colvarCreatedOn.DefaultSetting = "(getdate())"
                schema.Columns.Add(colvarCreatedOn)
                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = False
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                colvarModifiedOn.DefaultSetting = "(getdate())"
                schema.Columns.Add(colvarModifiedOn)
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                ' CreatedBy and ModifiedBy are the only nullable columns apart from none of the
                ' others. Every other column is declared non-nullable.
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)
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
                ' BaseSchema is assigned before the schema is registered, so Schema returns it on
                ' every later call without rebuilding it.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("T_DetalhesCircuito", schema)
            End If
        End Sub
#End Region

#Region "Consulta automática de propriedades de esquema"

        ''' <summary>
        ''' Each call returns a new Query over the lazily built schema, so the schema is initialized
        ''' when the first query is created.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region ":: Propriedades do objeto"

        ''' <summary>
        ''' The XML attribute name equals the column name, so serialized records carry the same
        ''' names as the table.
        ''' </summary>
        <XmlAttribute("Pk_DetalhesCircuito")> _
        Public Property Pk_DetalhesCircuito() As Integer
            Get
                ' Values are read and written by column name through the base record. The strings
                ' in Columns must therefore match the names given in GetTableSchema.
                Return GetColumnValue(Of Integer)(Columns.Pk_DetalhesCircuito)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_DetalhesCircuito, value)
            End Set
        End Property

        <XmlAttribute("Numero")> _
        Public Property Numero() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Numero)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Numero, value)
            End Set
        End Property

        <XmlAttribute("Percurso")> _
        Public Property Percurso() As String
            Get
                Return GetColumnValue(Of String)(Columns.Percurso)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Percurso, value)
            End Set
        End Property

        <XmlAttribute("TipoVeiculo")> _
        Public Property TipoVeiculo() As String
            Get
                Return GetColumnValue(Of String)(Columns.TipoVeiculo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TipoVeiculo, value)
            End Set
        End Property

        <XmlAttribute("Lotacao")> _
        Public Property Lotacao() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Lotacao)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Lotacao, value)
            End Set
        End Property

        <XmlAttribute("Fk_Empresa")> _
        Public Property Fk_Empresa() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Empresa)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Empresa, value)
            End Set
        End Property

        <XmlAttribute("Fk_TipoCircuito")> _
        Public Property Fk_TipoCircuito() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_TipoCircuito)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_TipoCircuito, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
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

#Region "Coleções e objetos filhos"

        ''' <summary>
        ''' A new query on SenhaPassCircuito runs on every call, selecting the rows whose
        ''' Fk_DetalhesCircuito equals this record's key. The result is not cached. For an unsaved
        ''' record the key is still the default value.
        ''' </summary>
        Public Function SenhaPassCircuitoRecords() As SenhaPassCircuitoCollection
            Return New SenhaPassCircuitoCollection().Where(SenhaPassCircuito.Columns.Fk_DetalhesCircuito, Pk_DetalhesCircuito).Load()
        End Function

#End Region

#Region "Métodos ForeignKey (um-para-muitos)"

        ''' <summary>
        ''' Retorna um objeto Empresa ActiveRecord relacionado a este objeto DetalhesCircuito
        ''' </summary>
        Public Property Empresa() As Empresa
            Get
                ' A fetch by Fk_Empresa is made on each read. Repeated reads hit the data store
                ' again, and a change to Fk_Empresa shows up on the next read.
                Return Empresa.FetchByID(Me.Fk_Empresa)
            End Get
            Set(ByVal Value As Empresa)
                ' The setter copies only the related object's key into Fk_Empresa. It dereferences
                ' Value, so Value must not be Nothing, and the record itself is not saved.
                SetColumnValue("Fk_Empresa", Value.Pk_Empresa)
            End Set
        End Property


        ''' <summary>
        ''' Retorna um objeto TipoCircuito ActiveRecord relacionado a este objeto DetalhesCircuito
        ''' </summary>
        Public Property TipoCircuito() As TipoCircuito
            Get
                ' Works like Empresa: each read fetches the TipoCircuito whose key equals
                ' Fk_TipoCircuito.
                Return TipoCircuito.FetchByID(Me.Fk_TipoCircuito)
            End Get
            Set(ByVal Value As TipoCircuito)
                ' Only Pk_TipoCircuito is copied into the foreign key column, and a Nothing
                ' argument is dereferenced.
                SetColumnValue("Fk_TipoCircuito", Value.Pk_TipoCircuito)
            End Set
        End Property


#End Region

#Region "Métodos estáticos de inserção e atualização"

        ''' <summary>
        ''' Every column except the auto-increment key is taken from the arguments. Through the
        ''' parameterless constructor the record starts with defaults and is marked new, so Save
        ''' inserts a row.
        ''' </summary>
        Public Shared Sub Insert(ByVal varNumero As Integer, ByVal varPercurso As String, ByVal varTipoVeiculo As String, ByVal varLotacao As Integer, ByVal varFk_Empresa As Integer, ByVal varFk_TipoCircuito As Integer, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String)
            Dim item As New DetalhesCircuito()

            item.Numero = varNumero

            item.Percurso = varPercurso

            item.TipoVeiculo = varTipoVeiculo

            item.Lotacao = varLotacao

            item.Fk_Empresa = varFk_Empresa

            item.Fk_TipoCircuito = varFk_TipoCircuito

            item.CreatedOn = varCreatedOn

            item.ModifiedOn = varModifiedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedBy = varModifiedBy

            ' Inside a web request the saving name comes from the request's user. Otherwise it
            ' comes from the thread's current principal. That name is what Save receives.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' The record is built from the arguments instead of being loaded, so every column,
        ''' including CreatedOn and CreatedBy, is overwritten with what the caller passes. To keep a
        ''' value, the caller must pass the current one.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_DetalhesCircuito As Integer, ByVal varNumero As Integer, ByVal varPercurso As String, ByVal varTipoVeiculo As String, ByVal varLotacao As Integer, ByVal varFk_Empresa As Integer, ByVal varFk_TipoCircuito As Integer, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String)
            Dim item As New DetalhesCircuito()

            item.Pk_DetalhesCircuito = varPk_DetalhesCircuito

            item.Numero = varNumero

            item.Percurso = varPercurso

            item.TipoVeiculo = varTipoVeiculo

            item.Lotacao = varLotacao

            item.Fk_Empresa = varFk_Empresa

            item.Fk_TipoCircuito = varFk_TipoCircuito

            item.CreatedOn = varCreatedOn

            item.ModifiedOn = varModifiedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedBy = varModifiedBy

            ' The parameterless constructor marked the record new. Clearing IsNew makes Save
            ' update the row with key varPk_DetalhesCircuito instead of inserting a new one.
            item.IsNew = False

            ' The saving name is chosen the same way as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Consultas de propriedade de coluna tipada"

        ''' <summary>
        ''' The column is picked by position, not by name: index 0 is Pk_DetalhesCircuito because it
        ''' was added first in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_DetalhesCircuitoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is Numero, the second column added. Inserting or reordering a column in
                ' GetTableSchema shifts every index from this point on.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property PercursoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property TipoVeiculoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property LotacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EmpresaColumn() As TableSchema.TableColumn
            Get
                ' Index 5 is Fk_Empresa, counting Pk_DetalhesCircuito 0, Numero 1, Percurso 2,
                ' TipoVeiculo 3, Lotacao 4.
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TipoCircuitoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 10 is ModifiedBy, the eleventh and last column added, so the schema must
                ' hold all eleven columns in this order.
                Return Schema.Columns(10)
            End Get
        End Property

#End Region

#Region "Valores de propriedade da coluna com IDs de estrutura tipados"

        ''' <summary>
        ''' These shared strings are the column names used by the property accessors, by Filter
        ''' criteria and by related queries. Each must equal a ColumnName in GetTableSchema.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' Visual Basic requires a structure to declare at least one instance member. This
            ''' field meets that rule, since every other member is Shared.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_DetalhesCircuito As String = "Pk_DetalhesCircuito"
            Public Shared Numero As String = "Numero"
            Public Shared Percurso As String = "Percurso"
            Public Shared TipoVeiculo As String = "TipoVeiculo"
            Public Shared Lotacao As String = "Lotacao"
            Public Shared Fk_Empresa As String = "Fk_Empresa"
            Public Shared Fk_TipoCircuito As String = "Fk_TipoCircuito"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region

#Region "Helpers de atualização"


        Public Sub SetPKValues()

        End Sub
        ''' <summary>
        ''' Only this record is saved. Child records such as those returned by
        ''' SenhaPassCircuitoRecords are not saved here.
        ''' </summary>
        Public Sub DeepSave()
            Save()
        End Sub
#End Region

    End Class

End Namespace
