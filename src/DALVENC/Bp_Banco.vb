' Maps the dbo.BP_Bancos table, an auto-numbered ID plus five optional text columns, to the
' Bp_Banco ActiveRecord class and its list class, using the provider SubSonicProviderVencimentosP.
' The schema is built lazily, by the constructors or the shared Schema property, and registered
' with the provider under the table name. The property accessors, the position-based column
' properties and CreateQuery all depend on it. Insert and Update are one-call helpers that build a
' record, fill every column and save it with the current user's name. Bp_BancoCollection.Filter
' then prunes a list that is already loaded, in memory.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the Bp_Banco class.
''' </summary>
<Serializable()> _
Public Class Bp_BancoCollection
    Inherits ActiveList(Of Bp_Banco, Bp_BancoCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Prunes the list in place by the stored where clauses and returns the same instance. Only
    ''' Equals clauses can remove a record, and a record must match every such clause to stay.
    ''' Example: with records whose Codigo is "01", "02" and "03", the clause Codigo = "02" leaves
    ''' one record.
    ''' </summary>
    Public Overloads Function Filter() As Bp_BancoCollection
        ' Iterates backward because records are removed during the loop; going forward would skip
        ' the record that slides into a removed slot.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim Bp_Banco As Bp_Banco = Me(i)
            For Each Wh As Where In wheres
                Dim found As Boolean = False
                ' The lookup ignores case, so both the property name "Npc" and the column name
                ' "NPC" match.
                Dim colValue As PropertyInfo = Bp_Banco.GetType().GetProperty(Wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If colValue.CanRead Then
                    Dim value As Object = colValue.GetValue(Bp_Banco, Nothing)
                    Select Case Wh.Comparison
                        Case Comparison.Equals
                            ' A Nothing property value equals only a Nothing clause value. So the
                            ' clause NPC = Nothing keeps just the records whose NPC is null.
                            If Not Object.Equals(value, Wh.ParameterValue) Then
                                found = True
                            End If
                    End Select
                End If
                If found Then
                    Me.Remove(Bp_Banco)
                    ' Stops checking this record's remaining clauses once it has been removed.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the BP_Bancos table.
''' </summary>
<Serializable()> _
Public Class Bp_Banco
    Inherits ActiveRecord(Of Bp_Banco)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a new record ready for Save to insert: schema, then defaults, then the new mark.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Applies database defaults only when asked. With False, the columns start empty, with no
    ''' SetDefaults call.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        SetSQLProps()
        If (useDatabaseDefaults) Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose ID equals keyID.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row matching one column value. columnName uses the database spelling from Columns,
    ''' such as "NPC".
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

    ''' <summary>
    ''' The schema is static per class, so it is built at most once however many records exist.
    ''' </summary>
    Public Shared Shadows ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Adds ID first, then NPC, Codigo, Designacao, InicioActividade and FimActividade. Positions 0
    ''' to 5 are what the Table Struct properties return, so the order here must stay in step with
    ''' them.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("BP_Bancos", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns
            Dim idCol As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            idCol.ColumnName = "ID"
            idCol.DataType = DbType.Int32
            idCol.MaxLength = 0
            idCol.AutoIncrement = True
            idCol.IsNullable = False
            idCol.IsPrimaryKey = True
            idCol.IsForeignKey = False
            idCol.IsReadOnly = False

            schemaTable.Columns.Add(idCol)

            Dim Npc As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            Npc.ColumnName = "NPC"
            ' Every text column in this table is AnsiString, a non-Unicode string parameter,
            ' unlike the Unicode DbType.String used for Arquivo.
            Npc.DataType = DbType.AnsiString
            Npc.MaxLength = 50
            Npc.AutoIncrement = False
            Npc.IsNullable = True
            Npc.IsPrimaryKey = False
            Npc.IsForeignKey = False
            Npc.IsReadOnly = False

            schemaTable.Columns.Add(Npc)

            Dim Codigo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            Codigo.ColumnName = "Codigo"
            Codigo.DataType = DbType.AnsiString
            Codigo.MaxLength = 50
            Codigo.AutoIncrement = False
            Codigo.IsNullable = True
            Codigo.IsPrimaryKey = False
            Codigo.IsForeignKey = False
            Codigo.IsReadOnly = False

            schemaTable.Columns.Add(Codigo)

            Dim Designacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            Designacao.ColumnName = "Designacao"
            Designacao.DataType = DbType.AnsiString
            ' Designacao allows up to 255 characters; the other text columns here allow 50.
            Designacao.MaxLength = 255
            Designacao.AutoIncrement = False
            Designacao.IsNullable = True
            Designacao.IsPrimaryKey = False
            Designacao.IsForeignKey = False
            Designacao.IsReadOnly = False

            schemaTable.Columns.Add(Designacao)

            Dim InicioActividade As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            InicioActividade.ColumnName = "InicioActividade"
            ' The start and end of activity are stored as text of up to 50 characters, so the
            ' record does no date parsing or checking.
            InicioActividade.DataType = DbType.AnsiString
            InicioActividade.MaxLength = 50
            InicioActividade.AutoIncrement = False
            InicioActividade.IsNullable = True
            InicioActividade.IsPrimaryKey = False
            InicioActividade.IsForeignKey = False
            InicioActividade.IsReadOnly = False

            schemaTable.Columns.Add(InicioActividade)

            Dim FimActividade As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            FimActividade.ColumnName = "FimActividade"
            FimActividade.DataType = DbType.AnsiString
            FimActividade.MaxLength = 50
            FimActividade.AutoIncrement = False
            FimActividade.IsNullable = True
            FimActividade.IsPrimaryKey = False
            FimActividade.IsForeignKey = False
            FimActividade.IsReadOnly = False

            schemaTable.Columns.Add(FimActividade)

            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("BP_Bancos", schemaTable)
        End If
    End Sub


    ''' <summary>
    ''' Returns a query bound to this table's schema, building the schema if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#Region "Props"
    ''' <summary>
    ''' Each property serializes as an XML attribute named like the property, not the column: Id
    ''' here, while the column is ID.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            ' Goes through Columns.Id, so the read uses the database name "ID".
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

    <XmlAttribute("Npc")> _
    Public Property Npc() As String
        Get
            Return GetColumnValue(Of String)(Columns.Npc)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Npc, value)
        End Set
    End Property

    <XmlAttribute("Codigo")> _
    Public Property Codigo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Codigo)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Codigo, value)
        End Set
    End Property

    <XmlAttribute("Designacao")> _
    Public Property Designacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Designacao)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Designacao, value)
        End Set
    End Property

    <XmlAttribute("InicioActividade")> _
    Public Property InicioActividade() As String
        Get
            Return GetColumnValue(Of String)(Columns.InicioActividade)
        End Get
        Set(value As String)
            SetColumnValue(Columns.InicioActividade, value)
        End Set
    End Property

    <XmlAttribute("FimActividade")> _
    Public Property FimActividade() As String
        Get
            Return GetColumnValue(Of String)(Columns.FimActividade)
        End Get
        Set(value As String)
            SetColumnValue(Columns.FimActividade, value)
        End Set
    End Property

#End Region

#Region "Inserir Rapido"
    ''' <summary>
    ''' ID is not set; the database assigns it on insert. Each text argument is stored as given,
    ''' Nothing included.
    ''' </summary>
    Public Shared Sub Insert(varNpc As String, varCodigo As String, varDesignacao As String, varInicioActividade As String, varFimActividade As String)
        Dim item As New Bp_Banco()

        item.Npc = varNpc
        item.Codigo = varCodigo
        item.Designacao = varDesignacao
        item.InicioActividade = varInicioActividade
        item.FimActividade = varFimActividade

        ' Inside an ASP.NET request, the web user's name is passed to Save. Elsewhere, such as in
        ' a service or a test, the thread principal's name is used.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Atualizar Rapido"
    ''' <summary>
    ''' Overwrites all five text columns of the row with key varId, without loading it first.
    ''' </summary>
    Public Shared Sub Update(varId As Integer, varNpc As String, varCodigo As String, varDesignacao As String, varInicioActividade As String, varFimActividade As String)
        Dim item As New Bp_Banco()

        item.Id = varId
        item.Npc = varNpc
        item.Codigo = varCodigo
        item.Designacao = varDesignacao
        item.InicioActividade = varInicioActividade
        item.FimActividade = varFimActividade

        ' Without this line the record would still be marked new by the constructor, and Save
        ' would insert a second row instead of updating.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Table Struct"
    ''' <summary>
    ''' Index 0 is the ID column added first in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property NpcColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property InicioActividadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    ''' <summary>
    ''' Index 5 is the last of the six columns added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property FimActividadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Maps each property to its database column name. Npc maps to "NPC" and Id maps to "ID", the
    ''' spellings a where clause or LoadByParam needs.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure needs at least one instance field; this one holds no data.
        ''' </summary>
        Dim x As Integer
        Public Shared Id As String = "ID"
        Public Shared Npc As String = "NPC"
        Public Shared Codigo As String = "Codigo"
        Public Shared Designacao As String = "Designacao"
        Public Shared InicioActividade As String = "InicioActividade"
        Public Shared FimActividade As String = "FimActividade"
    End Structure

#End Region

End Class
End Namespace
