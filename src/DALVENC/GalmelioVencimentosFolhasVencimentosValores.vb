' Maps the dbo.FolhasVencimentosValores table onto SubSonic active-record types. It follows the
' same pattern as the FolhasVencimento types: a record class that builds and registers its schema
' once, a Columns structure of column names, and a list class whose Filter trims loaded rows in
' memory. Each row holds the nullable integers IDFolha, IDClassificacao and NumFolha, a nullable
' Double Valor, a nullable DataPagamento date, and an auto-increment integer ID declared last. The
' typed accessors turn NULL into 0, or into 1 January 1900 for the date, and each matching
' HasValue property shows and sets the NULL state. Insert and Update save under the web user's
' name or the thread principal's name.
#Region "Imports"

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Xml.Serialization

Imports SubSonic

Imports System.Web

#End Region

Namespace LorroTix.DALVENC
#Region "FolhasVencimentosValoreCollection"
''' <summary>
''' List of FolhasVencimentosValore records filled through the ActiveList base, which also holds the
''' wheres conditions used by Filter.
''' </summary>
<Serializable()> _
    Public Class FolhasVencimentosValoreCollection
        Inherits ActiveList(Of FolhasVencimentosValore, FolhasVencimentosValoreCollection)

#Region "Constructs & clean up"
        Public Sub New()
        End Sub
#End Region

#Region "Public Only Methods"
        ''' <summary>
        ''' Checks each loaded item against every Where in wheres and removes it as soon as one
        ''' Equals condition fails; the list itself is changed and returned. Object.Equals compares
        ''' boxed values including their type, so an Integer 10 parameter does not match a Valor of
        ''' 10.0, and that row is removed. A Double 10.0 parameter would keep it.
        ''' </summary>
        Public Function Filter() As FolhasVencimentosValoreCollection
            ' Counts down, so Remove only shifts items at higher indexes, and those have already
            ' been checked.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As FolhasVencimentosValore = Me(i)
                For Each where As Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    ' Looks up the property by the condition's column name on the item's runtime
                    ' type, ignoring case, so "valor" and "VALOR" both reach Valor.
                    Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If p.CanRead Then
                        ' The value compared is what the typed property returns, not the raw
                        ' column. A NULL Valor compares as 0 and a NULL DataPagamento as 1 January
                        ' 1900, so an Equals condition of 0.0 keeps rows whose Valor is NULL.
                        Dim val As Object = p.GetValue(item, Nothing)
                        Select Case where.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, where.ParameterValue) Then
                                    shouldRemove = True
                                End If
                            ' Any comparison other than Equals is ignored and keeps the item.
                            Case Else
                        End Select
                    End If

                    If shouldRemove Then
                        Me.Remove(item)
                        ' The item is already gone, so the remaining conditions are not checked.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
#End Region
    End Class
#End Region

#Region " FolhasVencimentosValore "
''' <summary>
''' One row of FolhasVencimentosValores. Its values and its new-or-existing flag live in the
''' ActiveRecord base, and Save reads that flag to choose between insert and update.
''' </summary>
<Serializable()> _
    Public Class FolhasVencimentosValore
        Inherits ActiveRecord(Of FolhasVencimentosValore)

#Region "Constructors"
        ''' <summary>
        ''' Creates an unsaved record with defaults applied; MarkNew makes the next Save an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' With useDatabaseDefaults False, no defaults are set at all. With True, ForceDefaults
        ''' replaces the SetDefaults step that the other constructors run.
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
        ''' Builds the schema and defaults, then loads the row whose ID equals keyID.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row matching one column value; columnName is best taken from the Columns
        ''' structure.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub
#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Runs at the start of each constructor so the schema is in place before defaults or
        ''' loading.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Lazily builds the schema, so static callers such as CreateQuery and the typed column
        ''' properties work before any record exists.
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
        ''' Builds and registers the table only once, guarded by IsSchemaInitialized. Columns are
        ''' indexed in the order they are added: IDFolha 0, IDClassificacao 1, Valor 2, NumFolha 3,
        ''' DataPagamento 4, ID 5. Moving any of them changes what the typed column properties
        ''' return.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim tblSchema As TableSchema.Table = New TableSchema.Table("FolhasVencimentosValores", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                tblSchema.Columns = New TableSchema.TableColumnCollection()
                tblSchema.SchemaName = "dbo"
                'columns

                Dim colvarIDFolha As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarIDFolha.ColumnName = "IDFolha"
                colvarIDFolha.DataType = DbType.Int32
                colvarIDFolha.MaxLength = 0
                colvarIDFolha.AutoIncrement = False
                colvarIDFolha.IsNullable = True
                colvarIDFolha.IsPrimaryKey = False
                colvarIDFolha.IsForeignKey = False
                colvarIDFolha.IsReadOnly = False
                tblSchema.Columns.Add(colvarIDFolha)

                Dim colvarIDClassificacao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarIDClassificacao.ColumnName = "IDClassificacao"
                colvarIDClassificacao.DataType = DbType.Int32
                colvarIDClassificacao.MaxLength = 0
                colvarIDClassificacao.AutoIncrement = False
                colvarIDClassificacao.IsNullable = True
                colvarIDClassificacao.IsPrimaryKey = False
                colvarIDClassificacao.IsForeignKey = False
                colvarIDClassificacao.IsReadOnly = False
                tblSchema.Columns.Add(colvarIDClassificacao)

                Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarValor.ColumnName = "Valor"
                ' Declared as DbType.Double, which matches the Double property and the Double
                ' parameters of Insert and Update.
                colvarValor.DataType = DbType.Double
                colvarValor.MaxLength = 0
                colvarValor.AutoIncrement = False
                colvarValor.IsNullable = True
                colvarValor.IsPrimaryKey = False
                colvarValor.IsForeignKey = False
                colvarValor.IsReadOnly = False
                tblSchema.Columns.Add(colvarValor)

                Dim colvarNumFolha As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarNumFolha.ColumnName = "NumFolha"
                colvarNumFolha.DataType = DbType.Int32
                colvarNumFolha.MaxLength = 0
                colvarNumFolha.AutoIncrement = False
                colvarNumFolha.IsNullable = True
                colvarNumFolha.IsPrimaryKey = False
                colvarNumFolha.IsForeignKey = False
                colvarNumFolha.IsReadOnly = False
                tblSchema.Columns.Add(colvarNumFolha)

                Dim colvarDataPagamento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDataPagamento.ColumnName = "DataPagamento"
                ' Declared as DbType.DateTime and nullable; the DataPagamento property reads a
                ' NULL here as 1 January 1900.
                colvarDataPagamento.DataType = DbType.DateTime
                colvarDataPagamento.MaxLength = 0
                colvarDataPagamento.AutoIncrement = False
                colvarDataPagamento.IsNullable = True
                colvarDataPagamento.IsPrimaryKey = False
                colvarDataPagamento.IsForeignKey = False
                colvarDataPagamento.IsReadOnly = False
                tblSchema.Columns.Add(colvarDataPagamento)

                ' The primary key is added last, so it sits at index 5 in this table, unlike
                ' FolhasVencimento, where ID is at index 0.
                Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False
                tblSchema.Columns.Add(colvarId)
                ' Saves the built schema for the class and registers it with the provider under
                ' the table name.
                BaseSchema = tblSchema
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("FolhasVencimentosValores", tblSchema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a new Query over this table's schema, building the schema if it does not exist
        ''' yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("IDFolha")> _
        Public Property IDFolha() As Integer
            Get
                ' A NULL IDFolha reads as 0, the same as a stored 0; IDFolhaHasValue tells the two
                ' apart.
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFolha) Is Nothing, 0, GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFolha))
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.IDFolha, value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML. False stores NULL, and True replaces NULL with 0 while keeping any
        ''' value already present.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IDFolhaHasValue() As Boolean
            Get
                Dim value = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFolha)
                If value Is Nothing Then Return False Else Return True
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFolha)
                If Not value Then
                    SetColumnValue(Columns.IDFolha, Nothing)
                ElseIf value And currentValue Is Nothing Then
                    SetColumnValue(Columns.IDFolha, 0)
                End If
            End Set
        End Property

        <XmlAttribute("IDClassificacao")> _
        Public Property IDClassificacao() As Integer
            Get
                ' NULL reads as 0, so only IDClassificacaoHasValue shows whether a classification
                ' is set.
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDClassificacao) Is Nothing, 0, GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDClassificacao))
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.IDClassificacao, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting False clears IDClassificacao to NULL, and setting True on a NULL value writes 0;
        ''' an existing value such as 7 is left as 7.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IDClassificacaoHasValue() As Boolean
            Get
                Dim value = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDClassificacao)
                If value Is Nothing Then Return False Else Return True
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDClassificacao)
                If Not value Then
                    SetColumnValue(Columns.IDClassificacao, Nothing)
                ElseIf value And currentValue Is Nothing Then
                    SetColumnValue(Columns.IDClassificacao, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Valor")> _
        Public Property Valor() As Double
            Get
                ' A NULL amount reads as 0.0, indistinguishable from a stored zero unless
                ' ValorHasValue is checked.
                Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor) Is Nothing, 0, GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Valor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorHasValue() As Boolean
            Get
                Dim value = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor)
                If value Is Nothing Then Return False Else Return True
            End Get
            Set(ByVal value As Boolean)
                ' True on a NULL Valor writes 0; an existing amount such as 12.5 is kept. False
                ' always writes NULL.
                Dim currentValue = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor)
                If Not value Then
                    SetColumnValue(Columns.Valor, Nothing)
                ElseIf value And currentValue Is Nothing Then
                    SetColumnValue(Columns.Valor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("NumFolha")> _
        Public Property NumFolha() As Integer
            Get
                ' NULL reads as 0; NumFolhaHasValue shows whether a number is actually stored.
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumFolha) Is Nothing, 0, GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumFolha))
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumFolha, value)
            End Set
        End Property

        ''' <summary>
        ''' Works like the other HasValue properties: False stores NULL, and True fills a NULL
        ''' NumFolha with 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property NumFolhaHasValue() As Boolean
            Get
                Dim value = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumFolha)
                If value Is Nothing Then Return False Else Return True
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumFolha)
                If Not value Then
                    SetColumnValue(Columns.NumFolha, Nothing)
                ElseIf value And currentValue Is Nothing Then
                    SetColumnValue(Columns.NumFolha, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DataPagamento")> _
        Public Property DataPagamento() As Date
            Get
                ' A NULL payment date reads as 1 January 1900, not Date.MinValue, so code checking
                ' for an unset date must use that value or DataPagamentoHasValue.
                Return If(GetColumnValue(Of System.Nullable(Of Date))(Columns.DataPagamento) Is Nothing, New Date(1900, 1, 1), GetColumnValue(Of System.Nullable(Of Date))(Columns.DataPagamento))
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DataPagamento, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DataPagamentoHasValue() As Boolean
            Get
                Dim value = GetColumnValue(Of System.Nullable(Of Date))(Columns.DataPagamento)
                If value Is Nothing Then Return False Else Return True
            End Get
            Set(ByVal value As Boolean)
                ' True on a NULL date stores 1 January 1900, the same value the getter already
                ' showed. So DataPagamento reads the same before and after, but
                ' DataPagamentoHasValue changes from False to True.
                Dim currentValue = GetColumnValue(Of System.Nullable(Of Date))(Columns.DataPagamento)
                If Not value Then
                    SetColumnValue(Columns.DataPagamento, Nothing)
                ElseIf value And currentValue Is Nothing Then
                    SetColumnValue(Columns.DataPagamento, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Maps to ID, the auto-increment primary key; Update assigns it to choose the row that
        ''' Save overwrites.
        ''' </summary>
        <XmlAttribute("Id")> _
        Public Property Id() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id, value)
            End Set
        End Property

#End Region

#Region "Methods"

#Region "Insert"
        ''' <summary>
        ''' Creates and saves a new row from the five values; ID is left to the database's
        ''' auto-increment column. Each nullable column receives a concrete value (0, an amount or a
        ''' date), so this helper cannot store NULL in any of them.
        ''' </summary>
        Public Shared Sub Insert(ByVal varIDFolha As Integer, ByVal varIDClassificacao As Integer, ByVal varValor As Double, ByVal varNumFolha As Integer, ByVal varDataPagamento As Date)
            Dim item As New FolhasVencimentosValore()
            item.IDFolha = varIDFolha
            item.IDClassificacao = varIDClassificacao
            item.Valor = varValor
            item.NumFolha = varNumFolha
            item.DataPagamento = varDataPagamento

            ' The saving user comes from the web request when one exists; otherwise it comes from
            ' the current thread's principal.
            If Not (HttpContext.Current Is Nothing) Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Update"
        ''' <summary>
        ''' The key varId comes last here, following the schema's column order, whereas
        ''' FolhasVencimento.Update takes its key first. All five value columns are overwritten with
        ''' the arguments, without reading the stored row first.
        ''' </summary>
        Public Shared Sub Update(ByVal varIDFolha As Integer, ByVal varIDClassificacao As Integer, ByVal varValor As Double, ByVal varNumFolha As Integer, ByVal varDataPagamento As Date, ByVal varId As Integer)
            Dim item As New FolhasVencimentosValore()
            item.IDFolha = varIDFolha
            item.IDClassificacao = varIDClassificacao
            item.Valor = varValor
            item.NumFolha = varNumFolha
            item.DataPagamento = varDataPagamento
            item.Id = varId
            ' Clearing IsNew makes Save update the row with ID varId; left True, Save would insert
            ' a new row instead.
            item.IsNew = False

            If Not (HttpContext.Current Is Nothing) Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#End Region

#Region "Typed Columns"
        ''' <summary>
        ''' Each typed column is fetched by position, so these properties stay correct only while
        ''' GetTableSchema keeps its add order.
        ''' </summary>
        Public Shared ReadOnly Property IDFolhaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property IDClassificacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property NumFolhaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property DataPagamentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        ''' <summary>
        ''' ID is at index 5 because it is the last column added.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Column names for the accessors, LoadByParam and query building. The instance field x
        ''' exists because a Visual Basic structure needs at least one; Id maps to the upper-case
        ''' column name ID.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared IDFolha As String = "IDFolha"
            Public Shared IDClassificacao As String = "IDClassificacao"
            Public Shared Valor As String = "Valor"
            Public Shared NumFolha As String = "NumFolha"
            Public Shared DataPagamento As String = "DataPagamento"
            Public Shared Id As String = "ID"
        End Structure

#End Region
    End Class
#End Region
End Namespace
