' Maps the Escolas_MISI table of the SubSonicProviderMISI data source to a SubSonic ActiveRecord,
' Escolas_Misi, and to a list type that can narrow its loaded rows in memory. Each constructor
' first builds the shared table schema once and registers it with the provider, then either marks
' a new record or loads one by key or by column value. Typed properties read and write row values
' through the Columns name constants, turning database nulls into 0 or False, and companion
' HasValue properties show or set nullness. The shared Insert and Update helpers fill a record
' from arguments and save it under the current user's name.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Xml.Serialization

Namespace LorroTix.DALMISI
''' <summary>
''' Strongly-typed collection for the Escolas_Misi class.
''' </summary>
<Serializable()> _
Public Class Escolas_MisiCollection
    Inherits ActiveList(Of Escolas_Misi, Escolas_MisiCollection)


    ''' <summary>
    ''' Removes, in place, every loaded item that fails any Equals condition in the collection's
    ''' wheres, and returns this same list. Conditions with any other comparison never remove an
    ''' item, so several Equals conditions act as an AND. Values are compared with Object.Equals, so
    ''' the boxed types must match: an Integer property holding 5 against a ParameterValue of Long 5
    ''' counts as unequal, and the item is removed.
    ''' </summary>
    Public Function Filter() As Escolas_MisiCollection
        ' Walks from the last index down, so removing item i shifts only items that were already
        ' visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Escolas_Misi = Me(i)
            For Each wt As SubSonic.Where In wheres
                Dim shouldRemove As Boolean = False

                ' The lookup is by public property name and ignores case, so wt.ColumnName
                ' must spell a property apart from case, for example "Agrup_Id" or the column name
                ' "Agrup_ID".
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(wt.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    ' Values come through the typed properties, so a null Cod_Escola arrives here
                    ' as 0, and a condition of Cod_Escola Equals 0 keeps that row.
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case wt.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, wt.ParameterValue) Then
                                shouldRemove = True
                            End If
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    ' One failed condition is enough; leaving the loop stops later conditions from
                    ' testing an item that is no longer in the list.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the Escolas_MISI table.
''' </summary>
<System.Serializable()> _
Public Class Escolas_Misi
Inherits ActiveRecord(Of Escolas_Misi)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Record for a new row: the schema comes first because the defaults and MarkNew work against
    ''' its column list, then the defaults from SetDefaults.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub


    ''' <summary>
    ''' With False no defaults are applied at all, not even those of SetDefaults; with True,
    ''' ForceDefaults is used in place of SetDefaults.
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
    ''' Loads an existing row by primary key; unlike the two constructors above, the record is not
    ''' marked new.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName is a database column name, which the Columns constants supply, for example
    ''' Columns.Agrup_Id, whose value is "Agrup_ID".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Runs in every constructor, but the schema is built only once because GetTableSchema checks
    ''' IsSchemaInitialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema on first access if no constructor has run yet, so CreateQuery and the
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
    ''' Columns are added in a fixed order, and the column accessors below read them by position, so
    ''' this order must stay in step with those indexes. Registering the table with the
    ''' SubSonicProviderMISI provider lets later queries find it by name.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As New TableSchema.Table("Escolas_MISI", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns

            Dim colvarPkEscolaMISI As New TableSchema.TableColumn(tblSchema)
            colvarPkEscolaMISI.ColumnName = "PK_EscolaMISI"
            colvarPkEscolaMISI.DataType = DbType.Int32
            colvarPkEscolaMISI.MaxLength = 0
            ' The database assigns the key, which is why Insert never sets Pk_EscolaMISI.
            colvarPkEscolaMISI.AutoIncrement = True
            colvarPkEscolaMISI.IsNullable = False
            colvarPkEscolaMISI.IsPrimaryKey = True
            colvarPkEscolaMISI.IsForeignKey = False
            colvarPkEscolaMISI.IsReadOnly = False

            tblSchema.Columns.Add(colvarPkEscolaMISI)

            Dim colvarCodEscola As New TableSchema.TableColumn(tblSchema)
            colvarCodEscola.ColumnName = "Cod_Escola"
            colvarCodEscola.DataType = DbType.Int32
            colvarCodEscola.MaxLength = 0
            colvarCodEscola.AutoIncrement = False
            ' Nullable, so the Cod_Escola getter maps a null to 0, and Cod_EscolaHasValue reports
            ' whether it is null.
            colvarCodEscola.IsNullable = True
            colvarCodEscola.IsPrimaryKey = False
            colvarCodEscola.IsForeignKey = False
            colvarCodEscola.IsReadOnly = False

            tblSchema.Columns.Add(colvarCodEscola)

            Dim colvarAgrupID As New TableSchema.TableColumn(tblSchema)
            colvarAgrupID.ColumnName = "Agrup_ID"
            colvarAgrupID.DataType = DbType.Int32
            colvarAgrupID.MaxLength = 0
            colvarAgrupID.AutoIncrement = False
            colvarAgrupID.IsNullable = True
            colvarAgrupID.IsPrimaryKey = False
            colvarAgrupID.IsForeignKey = False
            colvarAgrupID.IsReadOnly = False

            tblSchema.Columns.Add(colvarAgrupID)

            Dim colvarNome As New TableSchema.TableColumn(tblSchema)
            colvarNome.ColumnName = "Nome"
            colvarNome.DataType = DbType.AnsiString
            ' All three text columns are limited to 255 characters.
            colvarNome.MaxLength = 255
            colvarNome.AutoIncrement = False
            colvarNome.IsNullable = True
            colvarNome.IsPrimaryKey = False
            colvarNome.IsForeignKey = False
            colvarNome.IsReadOnly = False

            tblSchema.Columns.Add(colvarNome)

            Dim colvarSede As New TableSchema.TableColumn(tblSchema)
            colvarSede.ColumnName = "Sede"
            colvarSede.DataType = DbType.AnsiString
            colvarSede.MaxLength = 255
            colvarSede.AutoIncrement = False
            colvarSede.IsNullable = True
            colvarSede.IsPrimaryKey = False
            colvarSede.IsForeignKey = False
            colvarSede.IsReadOnly = False

            tblSchema.Columns.Add(colvarSede)

            Dim colvarFreguesia As New TableSchema.TableColumn(tblSchema)
            colvarFreguesia.ColumnName = "Freguesia"
            colvarFreguesia.DataType = DbType.AnsiString
            colvarFreguesia.MaxLength = 255
            colvarFreguesia.AutoIncrement = False
            colvarFreguesia.IsNullable = True
            colvarFreguesia.IsPrimaryKey = False
            colvarFreguesia.IsForeignKey = False
            colvarFreguesia.IsReadOnly = False

            tblSchema.Columns.Add(colvarFreguesia)

            Dim colvarEncerrado As New TableSchema.TableColumn(tblSchema)
            colvarEncerrado.ColumnName = "Encerrado"
            colvarEncerrado.DataType = DbType.Boolean
            colvarEncerrado.MaxLength = 0
            colvarEncerrado.AutoIncrement = False
            colvarEncerrado.IsNullable = True
            colvarEncerrado.IsPrimaryKey = False
            colvarEncerrado.IsForeignKey = False
            colvarEncerrado.IsReadOnly = False

            tblSchema.Columns.Add(colvarEncerrado)

            ' BaseSchema is set before registration, so Schema returns this table from now on.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderMISI").AddSchema("Escolas_MISI", tblSchema)
        End If
    End Sub

    ''' <summary>
    ''' The query is built on the shared schema, which Schema creates on demand.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

    <XmlAttribute("Pk_EscolaMISI")> _
    Public Property Pk_EscolaMISI() As Integer
        Get
            ' Read without a nullable wrapper because the key column is declared not nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_EscolaMISI)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_EscolaMISI, value)
        End Set
    End Property

    <XmlAttribute("Cod_Escola")> _
    Public Property Cod_Escola() As Integer
        Get
            Dim value As Integer? = GetColumnValue(Of Integer?)(Columns.Cod_Escola)
            ' A null column reads as 0, so only Cod_EscolaHasValue tells a null apart from a
            ' stored 0.
            Return If(value.HasValue, value.Value, 0)
        End Get
        Set(ByVal value As Integer)
            ' The setter takes a plain Integer, so it can never write null; only setting
            ' Cod_EscolaHasValue to False clears the column.
            SetColumnValue(Columns.Cod_Escola, value)
        End Set
    End Property

    ''' <summary>
    ''' Kept out of XML because its value is derived from Cod_Escola.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Cod_EscolaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Cod_Escola).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes null. Setting True writes 0 only if the column is null, so a
            ' stored value survives: with Cod_Escola at 42, True leaves 42, while from null it
            ' gives 0 and HasValue True.
            Dim val = GetColumnValue(Of Integer?)(Columns.Cod_Escola)
            If Not value Then
                SetColumnValue(Columns.Cod_Escola, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Cod_Escola, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Agrup_Id")> _
    Public Property Agrup_Id() As Integer
        Get
            Dim value As Integer? = GetColumnValue(Of Integer?)(Columns.Agrup_Id)
            ' Null maps to 0, as in Cod_Escola.
            Return If(value.HasValue, value.Value, 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Agrup_Id, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Agrup_IdHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Agrup_Id).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' Same rules as Cod_EscolaHasValue, applied to the Agrup_ID column.
            Dim val = GetColumnValue(Of Integer?)(Columns.Agrup_Id)
            If Not value Then
                SetColumnValue(Columns.Agrup_Id, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Agrup_Id, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Nome")> _
    Public Property Nome() As String
        Get
            ' Strings come back as stored, so a null column reads as Nothing, and there is no
            ' HasValue companion.
            Return GetColumnValue(Of String)(Columns.Nome)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nome, value)
        End Set
    End Property

    <XmlAttribute("Sede")> _
    Public Property Sede() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sede)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sede, value)
        End Set
    End Property

    <XmlAttribute("Freguesia")> _
    Public Property Freguesia() As String
        Get
            Return GetColumnValue(Of String)(Columns.Freguesia)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Freguesia, value)
        End Set
    End Property

    <XmlAttribute("Encerrado")> _
    Public Property Encerrado() As Boolean
        Get
            Dim value As Boolean? = GetColumnValue(Of Boolean?)(Columns.Encerrado)
            ' A null reads as False, the same as a stored False; EncerradoHasValue tells them
            ' apart.
            Return If(value.HasValue, value.Value, False)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Encerrado, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property EncerradoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Boolean?)(Columns.Encerrado).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a null column stores False, so Encerrado reads the same before and
            ' after, and only EncerradoHasValue changes.
            Dim val = GetColumnValue(Of Boolean?)(Columns.Encerrado)
            If Not value Then
                SetColumnValue(Columns.Encerrado, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Encerrado, False)
            End If
        End Set
    End Property

#Region "Typed Columns"


    ''' <summary>
    ''' Adds a new row. Each Integer and Boolean argument is written as given, so this helper stores
    ''' 0 or False rather than null in those nullable columns; the key is left for the database to
    ''' assign.
    ''' </summary>
    Public Shared Sub Insert(ByVal varCod_Escola As Integer, ByVal varAgrup_Id As Integer, ByVal varNome As String, ByVal varSede As String, ByVal varFreguesia As String, ByVal varEncerrado As Boolean)
        Dim item As New Escolas_Misi()

        item.Cod_Escola = varCod_Escola

        item.Agrup_Id = varAgrup_Id

        item.Nome = varNome

        item.Sede = varSede

        item.Freguesia = varFreguesia

        item.Encerrado = varEncerrado


        ' Inside a web request, the request user's name is passed to Save; elsewhere, the current
        ' thread principal's name is used.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Saves an existing row without loading it first: a record from New() is filled from the
    ''' arguments, including the key, and then marked not new.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_EscolaMISI As Integer, ByVal varCod_Escola As Integer, ByVal varAgrup_Id As Integer, ByVal varNome As String, ByVal varSede As String, ByVal varFreguesia As String, ByVal varEncerrado As Boolean)
        Dim item As New Escolas_Misi()

        item.Pk_EscolaMISI = varPk_EscolaMISI

        item.Cod_Escola = varCod_Escola

        item.Agrup_Id = varAgrup_Id

        item.Nome = varNome

        item.Sede = varSede

        item.Freguesia = varFreguesia

        item.Encerrado = varEncerrado

        ' Without this, the record built by New() stays marked new, and Save would treat it as an
        ' insert.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


#End Region

#Region "Schema Accessor"

    ''' <summary>
    ''' Index 0 is the first column added in GetTableSchema; each accessor below follows that order,
    ''' up to index 6 for Encerrado.
    ''' </summary>
    Public Shared ReadOnly Property Pk_EscolaMISIColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Cod_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Agrup_IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property SedeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property FreguesiaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property EncerradoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Database column names used as keys by GetColumnValue and SetColumnValue. Some differ in case
    ''' from the property names, such as Agrup_Id mapping to "Agrup_ID" and Pk_EscolaMISI to
    ''' "PK_EscolaMISI".
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure needs at least one instance field; this one holds no data.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_EscolaMISI As String = "PK_EscolaMISI"
        Public Shared Cod_Escola As String = "Cod_Escola"
        Public Shared Agrup_Id As String = "Agrup_ID"
        Public Shared Nome As String = "Nome"
        Public Shared Sede As String = "Sede"
        Public Shared Freguesia As String = "Freguesia"
        Public Shared Encerrado As String = "Encerrado"
    End Structure

End Class
End Namespace
