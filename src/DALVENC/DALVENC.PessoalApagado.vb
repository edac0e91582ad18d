' Maps the PessoalApagado database table to a SubSonic ActiveRecord class, with list classes that
' can trim loaded rows in memory. Every PessoalApagado constructor first calls SetSQLProps, which
' builds the table schema once and registers it with the "SubSonicProviderVencimentosP" provider.
' The typed column lookups and CreateQuery both depend on that schema. Nullable columns are shown
' as plain values with placeholder defaults, and companion HasValue properties tell a real value
' from a null. The shared Insert and Update helpers fill in a record and save it under the current
' web user or thread user name.
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Web.UI
Imports System.Linq

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALVENC
#Region "PessoalApagado"
    <Serializable()> _
    Public Class PessoalApagadoCollection
        Inherits ActiveList(Of PessoalApagado, PessoalApagadoCollection)
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Removes, in place, every loaded row that fails an Equals condition in the where list,
        ''' then returns this same list. Each condition's column name is read by reflection.
        ''' Conditions with any other comparison never remove a row. The loop runs from the last
        ''' index down, so removing a row does not shift rows still to be visited. For example, with
        ''' three rows and a condition Posto = "A", the check goes to index 2, then 1, then 0, and a
        ''' row with Posto "B" is dropped.
        ''' </summary>
        Public Function Filter() As PessoalApagadoCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As PessoalApagado = Me(i)
                For Each col As SubSonic.Where In Me.wheres
                    Dim remove As Boolean = False
                    ' GetProperty is case-sensitive here, so the condition's column name must
                    ' match the property name exactly, as in "Posto".
                    Dim value As Object = item.GetType().GetProperty(col.ColumnName).GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares boxed types as well as values. An Integer
                            ' property holding 5 does not equal a Long parameter of 5, so that row
                            ' would be removed.
                            If Not Object.Equals(value, col.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                    If remove Then
                        Me.Remove(item)
                        ' Stops checking further conditions once the row is gone, so the same row
                        ' is never removed twice.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class
    <Serializable()> _
    Public Class PessoalApagado
        Inherits ActiveRecord(Of PessoalApagado)
        ''' <summary>
        ''' A new, unsaved record with default column values. MarkNew makes the next Save insert a
        ''' row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
        ''' <summary>
        ''' Database defaults are applied only when asked for. When useDatabaseDefaults is False,
        ''' this constructor applies no defaults at all.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub
        ''' <summary>
        ''' Loads an existing row by primary key value, which here is the Id column.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row whose named column equals the given value.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub


        ''' <summary>
        ''' Builds the schema on first access, so shared members work even before any instance has
        ''' been created.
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
            ' The guard makes the schema get built and registered only once. Later calls reuse
            ' BaseSchema.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("PessoalApagado", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
                Dim colvarProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarProcesso.ColumnName = "Processo"
                colvarProcesso.DataType = DbType.Int32
                ' A MaxLength of 0 is used for the non-text columns. Only the AnsiString columns
                ' carry a limit of 255.
                colvarProcesso.MaxLength = 0
                colvarProcesso.AutoIncrement = False
                colvarProcesso.IsNullable = True
                colvarProcesso.IsPrimaryKey = False
                colvarProcesso.IsForeignKey = False
                colvarProcesso.IsReadOnly = False

                schema.Columns.Add(colvarProcesso)

                Dim colvarDataApagou As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDataApagou.ColumnName = "DataApagou"
                colvarDataApagou.DataType = DbType.DateTime
                colvarDataApagou.MaxLength = 0
                colvarDataApagou.AutoIncrement = False
                colvarDataApagou.IsNullable = True
                colvarDataApagou.IsPrimaryKey = False
                colvarDataApagou.IsForeignKey = False
                colvarDataApagou.IsReadOnly = False

                schema.Columns.Add(colvarDataApagou)

                Dim colvarFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFuncionario.ColumnName = "Funcionario"
                colvarFuncionario.DataType = DbType.AnsiString
                colvarFuncionario.MaxLength = 255
                colvarFuncionario.AutoIncrement = False
                colvarFuncionario.IsNullable = True
                colvarFuncionario.IsPrimaryKey = False
                colvarFuncionario.IsForeignKey = False
                colvarFuncionario.IsReadOnly = False

                schema.Columns.Add(colvarFuncionario)

                Dim colvarPosto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPosto.ColumnName = "Posto"
                colvarPosto.DataType = DbType.AnsiString
                colvarPosto.MaxLength = 255
                colvarPosto.AutoIncrement = False
                colvarPosto.IsNullable = True
                colvarPosto.IsPrimaryKey = False
                colvarPosto.IsForeignKey = False
                colvarPosto.IsReadOnly = False

                schema.Columns.Add(colvarPosto)

                Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarId.ColumnName = "Id"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                ' Id is an auto-increment, non-nullable primary key, so the database supplies its
                ' value when a row is inserted.
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False

                schema.Columns.Add(colvarId)
                ' BaseSchema is set before the schema is registered, so the Schema property
                ' returns it from this point on.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("PessoalApagado", schema)
            End If
        End Sub

        Public Shared Function CreateQuery() As Query
            ' A fresh query over this table, built on the lazily created schema.
            Return New Query(Schema)
        End Function

#Region "Properties"

        <XmlAttribute("Processo")> _
        Public Property Processo() As Integer
            Get
                Dim varProcesso As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Processo)
                ' A database null reads as 0, so a real 0 cannot be told apart from null here. Use
                ' ProcessoHasValue to check.
                If varProcesso Is Nothing Then
                    Return 0
                Else
                    Return varProcesso.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Processo, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ProcessoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Processo) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim ignore As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Processo)
                ' Setting False stores null. Setting True writes 0 only when the column is
                ' currently null, so an existing number is kept.
                If Not value Then
                    SetColumnValue(Columns.Processo, Nothing)
                ElseIf value And ignore Is Nothing Then
                    SetColumnValue(Columns.Processo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DataApagou")> _
        Public Property DataApagou() As DateTime
            Get
                Dim varDataApagou As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataApagou)
                If varDataApagou Is Nothing Then
                    ' A null date reads as 1 January 1900. DataApagouHasValue tells this
                    ' placeholder apart from a stored date.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return varDataApagou.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataApagou, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DataApagouHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataApagou) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim ignore As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataApagou)
                If Not value Then
                    SetColumnValue(Columns.DataApagou, Nothing)
                ElseIf value And ignore Is Nothing Then
                    SetColumnValue(Columns.DataApagou, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("Funcionario")> _
        Public Property Funcionario() As String
            Get
                Return GetColumnValue(Of String)(Columns.Funcionario)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Funcionario, value)
            End Set
        End Property

        <XmlAttribute("Posto")> _
        Public Property Posto() As String
            Get
                Return GetColumnValue(Of String)(Columns.Posto)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Posto, value)
            End Set
        End Property

        <XmlAttribute("Id")> _
        Public Property Id() As Integer
            Get
                ' Id is read as a plain Integer, since the schema declares it not nullable.
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id, value)
            End Set
        End Property

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' These properties look columns up by position, which follows the order of Columns.Add in
        ''' GetTableSchema: 0 Processo, 1 DataApagou, 2 Funcionario, 3 Posto, 4 Id. Reordering those
        ''' Add calls changes what each property returns.
        ''' </summary>
        Public Shared ReadOnly Property ProcessoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property DataApagouColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property FuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property PostoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
#End Region
#Region "Columns Struct"
        Public Structure Columns
            Dim x As Integer
            ''' <summary>
            ''' Column names used as keys for GetColumnValue and SetColumnValue. They must match the
            ''' ColumnName values set in the schema.
            ''' </summary>
            Public Shared Processo As String = "Processo"
            Public Shared DataApagou As String = "DataApagou"
            Public Shared Funcionario As String = "Funcionario"
            Public Shared Posto As String = "Posto"
            Public Shared Id As String = "Id"
        End Structure
#End Region
#Region "Shared Query Methods"

        ''' <summary>
        ''' Inserts a new row. Id is left unset because the database assigns it.
        ''' </summary>
        Public Shared Sub Insert(ByVal varProcesso As Integer, ByVal varDataApagou As DateTime, ByVal varFuncionario As String, ByVal varPosto As String)
            Dim item As New PessoalApagado()

            item.Processo = varProcesso
            item.DataApagou = varDataApagou
            item.Funcionario = varFuncionario
            item.Posto = varPosto
            ' HttpContext.Current is set only while handling an ASP.NET request. Otherwise the
            ' name comes from the thread's principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)

            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)

            End If
        End Sub

        ''' <summary>
        ''' Overwrites all four data columns of the row with the given Id. The record is built from
        ''' scratch rather than loaded, so every column is written from the arguments.
        ''' </summary>
        Public Shared Sub Update(ByVal varProcesso As Integer, ByVal varDataApagou As DateTime, ByVal varFuncionario As String, ByVal varPosto As String, ByVal varId As Integer)
            Dim item As New PessoalApagado()

            item.Processo = varProcesso
            item.DataApagou = varDataApagou
            item.Funcionario = varFuncionario
            item.Posto = varPosto
            item.Id = varId
            ' Without clearing IsNew, the record marked new by the constructor would be inserted
            ' as a new row instead of updating the row with varId.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)

            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)

            End If
        End Sub


#End Region

    End Class

#End Region
#Region "PessoalCentroCusto"
    <Serializable()> _
    Public Class PessoalCentroCustoCollection
        Inherits ActiveList(Of PessoalCentroCusto, PessoalCentroCustoCollection)
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Works the same way as PessoalApagadoCollection.Filter. The one difference is that the
        ''' property lookup ignores case, so a condition on "posto" still finds the Posto property.
        ''' </summary>
        Public Function Filter() As PessoalCentroCustoCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As PessoalCentroCusto = Me(i)
                For Each col As SubSonic.Where In Me.wheres
                    Dim remove As Boolean = False
                    ' The binding flags limit the lookup to public instance properties and match
                    ' names without regard to case.
                    Dim value As Object = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase).GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(value, col.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                    If remove Then
                        Me.Remove(item)
                        ' Leaves the condition loop once the row has been removed, so it is not
                        ' removed again.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class

#End Region
End Namespace
