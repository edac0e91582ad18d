' Maps the dbo table D_RegistosDeManutencao onto a SubSonic active record and a matching list
' type, so rows can be loaded, edited and saved through typed properties. The record builds its
' eight-column schema once, keeps it in the shared BaseSchema and registers it with the
' SubSonicProviderIdentificacao provider. Every constructor calls SetSQLProps first, so the schema
' exists before defaults are applied or a row is loaded. Properties read and write values by the
' names in the Columns structure. The shared Insert and Update methods fill a fresh record and
' save it under the current user's name, while the collection narrows an already loaded list in
' memory.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

  <Serializable()> _
  Public Class RegistosDeManutencaoCollection
      Inherits ActiveList(Of RegistosDeManutencao, RegistosDeManutencaoCollection)
    ''' <summary>
    ''' Narrows the list in place and returns the same instance, not a copy. Each item is checked
    ''' against every condition in wheres, and only Equals comparisons can remove it; other
    ''' comparison kinds leave the item alone. The property is looked up by column name, ignoring
    ''' case, so a condition on "aplicacao" reads the Aplicacao property.
    ''' </summary>
    Public Function Filter() As RegistosDeManutencaoCollection
        ' Walks from the last index down so removing an item does not shift the positions still to
        ' be visited. With three items, index 2 is checked first, and removing it leaves indexes 0
        ' and 1 unchanged.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As RegistosDeManutencao = Me(i)
            For Each column As SubSonic.Where In wheres
                ' Reset for each condition. One failing condition is enough to drop the item.
                Dim remove As Boolean = False
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(column.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(item, Nothing)
                    Select Case column.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares the boxed values, including their types, so
                            ' an Integer 5 against a Long 5 counts as different and removes the
                            ' item.
                            If Not Object.Equals(val, column.ParameterValue) Then remove = True
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Stops checking conditions for an item that is already removed.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
    End Class

    <Serializable()> _
  Partial Public Class RegistosDeManutencao
      Inherits ActiveRecord(Of RegistosDeManutencao)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record with the table's defaults applied. MarkNew makes a later Save
        ''' insert rather than update.
        ''' </summary>
        Public Sub New()
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is False, no defaults are applied at all, not even the ones the
        ''' parameterless constructor sets.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            Me.SetSQLProps()
            If useDatabaseDefaults Then
                Me.ForceDefaults()
            End If
            Me.MarkNew()
        End Sub

        Private Sub InitSetDefaults()
            Me.SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID into this instance.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row whose columnName column equals columnValue.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Safe to call repeatedly, because GetTableSchema builds the schema only while
        ''' IsSchemaInitialized is false.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema lazily on first access, so shared callers such as CreateQuery and the
        ''' column accessors work before any instance exists.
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
        ''' The order in which columns are added matters: the column accessor properties below fetch
        ''' them by position 0 to 7.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("D_RegistosDeManutencao", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkRegistosDeManutencao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkRegistosDeManutencao.ColumnName = "PK_RegistosDeManutencao"
                colvarPkRegistosDeManutencao.DataType = DbType.Int32
                colvarPkRegistosDeManutencao.MaxLength = 0
                ' The database assigns this key, so Insert never sets it.
                colvarPkRegistosDeManutencao.AutoIncrement = True
                colvarPkRegistosDeManutencao.IsNullable = False
                colvarPkRegistosDeManutencao.IsPrimaryKey = True
                colvarPkRegistosDeManutencao.IsForeignKey = False
                colvarPkRegistosDeManutencao.IsReadOnly = False

                schema.Columns.Add(colvarPkRegistosDeManutencao)

                Dim colvarIdTarefa As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarIdTarefa.ColumnName = "ID_Tarefa"
                ' AnsiString maps to a non-Unicode column, and MaxLength bounds the value at 500
                ' characters.
                colvarIdTarefa.DataType = DbType.AnsiString
                colvarIdTarefa.MaxLength = 500
                colvarIdTarefa.AutoIncrement = False
                colvarIdTarefa.IsNullable = True
                colvarIdTarefa.IsPrimaryKey = False
                colvarIdTarefa.IsForeignKey = False
                colvarIdTarefa.IsReadOnly = False

                schema.Columns.Add(colvarIdTarefa)

                Dim colvarAplicacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAplicacao.ColumnName = "Aplicacao"
                colvarAplicacao.DataType = DbType.AnsiString
                colvarAplicacao.MaxLength = 255
                colvarAplicacao.AutoIncrement = False
                colvarAplicacao.IsNullable = True
                colvarAplicacao.IsPrimaryKey = False
                colvarAplicacao.IsForeignKey = False
                colvarAplicacao.IsReadOnly = False

                schema.Columns.Add(colvarAplicacao)

                Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDescricao.ColumnName = "Descricao"
                colvarDescricao.DataType = DbType.AnsiString
                colvarDescricao.MaxLength = 8000
                colvarDescricao.AutoIncrement = False
                colvarDescricao.IsNullable = True
                colvarDescricao.IsPrimaryKey = False
                colvarDescricao.IsForeignKey = False
                colvarDescricao.IsReadOnly = False

                schema.Columns.Add(colvarDescricao)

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

                ' Stored before the provider registration so later Schema reads find it set.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_RegistosDeManutencao", schema)
            End If
        End Sub

        ''' <summary>
        ''' Reaches the schema through Schema, which builds it first if needed, and returns a Query
        ''' bound to this table.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' The XML attribute names use different casing from the database column names, so
        ''' serialized output and SQL names are not interchangeable.
        ''' </summary>
        <XmlAttribute("Pk_RegistosDeManutencao")> _
      Public Property Pk_RegistosDeManutencao As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_RegistosDeManutencao)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_RegistosDeManutencao, value)
            End Set
        End Property

        <XmlAttribute("Id_Tarefa")> _
      Public Property Id_Tarefa As String
            Get
                Return GetColumnValue(Of String)(Columns.Id_Tarefa)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Id_Tarefa, value)
            End Set
        End Property

        <XmlAttribute("Aplicacao")> _
      Public Property Aplicacao As String
            Get
                Return GetColumnValue(Of String)(Columns.Aplicacao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Aplicacao, value)
            End Set
        End Property

        <XmlAttribute("Descricao")> _
      Public Property Descricao As String
            Get
                Return GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Descricao, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
      Public Property CreatedOn As DateTime
            Get
                Dim v As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                Return If(v Is Nothing, New DateTime(1900, 01, 01), v.Value)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML so only CreatedOn itself is serialized.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                Return Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing)
            End Get
            Set(value As Boolean)
                Dim v As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

                ' Setting False writes a database null. Setting True only writes 1900-01-01 when
                ' the column is null, so an existing date is kept.
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else
                    If value And (v Is Nothing) Then
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 01, 01))
                    End If
                End If
            End Set

        End Property

        <XmlAttribute("CreatedBy")> _
      Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
      Public Property ModifiedOn As DateTime
            Get
                ' Same null handling as CreatedOn: a null reads as 1900-01-01.
                Dim v As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                Return If(v Is Nothing, New DateTime(1900, 01, 01), v.Value)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                Return Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing)
            End Get
            Set(value As Boolean)
                ' Mirrors CreatedOnHasValue for the ModifiedOn column.
                Dim v As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else
                    If value And (v Is Nothing) Then
                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 01, 01))
                    End If
                End If
            End Set

        End Property

        <XmlAttribute("ModifiedBy")> _
      Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region


#Region "Inserts and Updates"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varId_Tarefa As String, ByVal varAplicacao As String, ByVal varDescricao As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' Uses the parameterless constructor, so defaults are applied first and then
            ' overwritten by every argument.
            Dim item As RegistosDeManutencao = New RegistosDeManutencao()

            item.Id_Tarefa = varId_Tarefa

            item.Aplicacao = varAplicacao

            item.Descricao = varDescricao

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The name passed to Save comes from the web request's user when running under
            ' ASP.NET, otherwise from the thread's principal.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_RegistosDeManutencao As Integer, ByVal varId_Tarefa As String, ByVal varAplicacao As String, ByVal varDescricao As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' Builds the record without loading the existing row, so every column is overwritten
            ' with the arguments, including CreatedOn and CreatedBy.
            Dim item As RegistosDeManutencao = New RegistosDeManutencao()

            item.Pk_RegistosDeManutencao = varPk_RegistosDeManutencao

            item.Id_Tarefa = varId_Tarefa

            item.Aplicacao = varAplicacao

            item.Descricao = varDescricao

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy


            ' Clearing IsNew makes Save issue an update keyed by Pk_RegistosDeManutencao instead
            ' of an insert.
            item.IsNew = False
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Each accessor relies on the column's position in GetTableSchema. Here index 0 is
        ''' PK_RegistosDeManutencao, and reordering the schema would change which column each
        ''' property returns.
        ''' </summary>
        Public Shared ReadOnly Property Pk_RegistosDeManutencaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Id_TarefaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property AplicacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property


#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names that the properties pass to GetColumnValue and
        ''' SetColumnValue. A VB structure must declare at least one instance member, which x
        ''' provides.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_RegistosDeManutencao As String = "PK_RegistosDeManutencao"
            Public Shared Id_Tarefa As String = "ID_Tarefa"
            Public Shared Aplicacao As String = "Aplicacao"
            Public Shared Descricao As String = "Descricao"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure
#End Region

    End Class

End Namespace
