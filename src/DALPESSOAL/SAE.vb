' Maps the SAE table of the SubSonicProviderInovarPessoal provider onto a SubSonic record class,
' Sae, and a list class, SaeCollection. Every constructor and the Schema property go through
' SetSQLProps, so the schema is built and registered with the provider before any column is read
' or written. Typed properties read and write cells by the names in the Columns structure. The
' shared column accessors read the schema by the position in which columns were added. Insert and
' Update build a record in memory and save it under the current user's name.
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities


Namespace LorroTix.DALPESSOAL
'''	<summary>
'''	Strongly-typed collection for the Sae class.
'''	</summary>
<Serializable()> _
Public Class SaeCollection
    Inherits ActiveList(Of Sae, SaeCollection)

    Public Sub New()
    End Sub


    ''' <summary>
    ''' Removes in place each item that fails any Equals condition in the inherited wheres list,
    ''' then returns this same instance. With no conditions nothing is removed.
    ''' </summary>
    Public Function Filter() As SaeCollection

        ' Walks from the last index down to 0 so that a removal only shifts positions already
        ' visited. With three items the loop checks 2, 1, then 0, and removing item 2 leaves items
        ' 0 and 1 where they were.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Sae = Me(i)
            For Each col As Where In wheres
                Dim compare As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If (pi.CanRead) Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Only Comparison.Equals is evaluated; a condition with any other comparison
                    ' leaves compare False and never removes the item.
                    Select Case (col.Comparison)
                        Case Comparison.Equals
                            ' Object.Equals also compares the boxed types, so a Short Codigo_Sae
                            ' of 5 against an Integer parameter of 5 counts as unequal and the
                            ' item is dropped.
                            If (Not Object.Equals(val, col.ParameterValue)) Then compare = True
                    End Select
                End If
                If compare Then
                    Me.Remove(item)
                    ' One failed condition is enough, so the remaining conditions are skipped once
                    ' the item is gone.
                    Exit For
                End If
            Next
        Next
        Return Me

    End Function

End Class
'''	<summary>
'''	This is  ActiveRecord class which wraps the SAE table.
'''	</summary>
<Serializable()> _
Public Class Sae
    Inherits ActiveRecord(Of Sae)

#Region ".ctors and Default Settings"

    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' SetDefaults is not called here, unlike in the other constructors. ForceDefaults runs only
    ''' when useDatabaseDefaults is True; with False, neither default step runs before MarkNew.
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

    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Forwards to GetTableSchema, which rebuilds nothing once the inherited IsSchemaInitialized
    ''' flag is set.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema lazily, so shared callers such as CreateQuery and the column
            ' accessors work before any instance exists.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("SAE", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkSae As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The primary key is a non-null, auto-incremented Int32, which is why Insert never
            ' sets Pk_Sae.
            colvarPkSae.ColumnName = "PK_SAE"
            colvarPkSae.DataType = DbType.Int32
            colvarPkSae.MaxLength = 0
            colvarPkSae.AutoIncrement = True
            colvarPkSae.IsNullable = False
            colvarPkSae.IsPrimaryKey = True
            colvarPkSae.IsForeignKey = False
            colvarPkSae.IsReadOnly = False

            ' The shared accessors below read columns back by index 0 to 3, so reordering or
            ' inserting an Add call here changes what each accessor returns.
            schema.Columns.Add(colvarPkSae)

            Dim colvarCodigo_Sae As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodigo_Sae.ColumnName = "codigo_sae"
            colvarCodigo_Sae.DataType = DbType.Int16
            colvarCodigo_Sae.MaxLength = 0
            colvarCodigo_Sae.AutoIncrement = False
            colvarCodigo_Sae.IsNullable = True
            colvarCodigo_Sae.IsPrimaryKey = False
            colvarCodigo_Sae.IsForeignKey = False
            colvarCodigo_Sae.IsReadOnly = False

            schema.Columns.Add(colvarCodigo_Sae)

            Dim colvarNome_Sae As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNome_Sae.ColumnName = "nome_sae"
            colvarNome_Sae.DataType = DbType.String
            colvarNome_Sae.MaxLength = 50
            colvarNome_Sae.AutoIncrement = False
            colvarNome_Sae.IsNullable = True
            colvarNome_Sae.IsPrimaryKey = False
            colvarNome_Sae.IsForeignKey = False
            colvarNome_Sae.IsReadOnly = False

            schema.Columns.Add(colvarNome_Sae)

            Dim colvarCodigo_Dapp As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodigo_Dapp.ColumnName = "codigo_dapp"
            colvarCodigo_Dapp.DataType = DbType.Int32
            colvarCodigo_Dapp.MaxLength = 0
            colvarCodigo_Dapp.AutoIncrement = False
            colvarCodigo_Dapp.IsNullable = True
            colvarCodigo_Dapp.IsPrimaryKey = False
            colvarCodigo_Dapp.IsForeignKey = False
            colvarCodigo_Dapp.IsReadOnly = False

            schema.Columns.Add(colvarCodigo_Dapp)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("SAE", schema)
        End If
    End Sub

    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"
    <XmlAttribute("Pk_Sae")> _
    Public Property Pk_Sae() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Sae)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Sae, value)
        End Set
    End Property

    <XmlAttribute("Codigo_Sae")> _
    Public Property Codigo_Sae() As Short
        Get
            ' A null codigo_sae reads as 0, so a stored 0 and a null look the same here;
            ' Codigo_SaeHasValue tells them apart.
            Return If(GetColumnValue(Of Short?)(Columns.Codigo_Sae), 0S)
        End Get
        Set(ByVal value As Short)
            SetColumnValue(Columns.Codigo_Sae, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Codigo_SaeHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Short?)(Columns.Codigo_Sae) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim current As Short? = GetColumnValue(Of Short?)(Columns.Codigo_Sae)
            ' Setting False clears the cell to Nothing. Setting True writes 0 only when the cell
            ' is null, and leaves an existing value such as 7 unchanged.
            If Not value Then
                SetColumnValue(Columns.Codigo_Sae, Nothing)
            ElseIf value And current Is Nothing Then
                SetColumnValue(Columns.Codigo_Sae, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Nome_Sae")> _
    Public Property Nome_Sae() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nome_Sae)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nome_Sae, value)
        End Set
    End Property

    <XmlAttribute("Codigo_Dapp")> _
    Public Property Codigo_Dapp() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Codigo_Dapp), 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Codigo_Dapp, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Codigo_DappHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Codigo_Dapp) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Codigo_Dapp)
            If Not value Then
                SetColumnValue(Columns.Codigo_Dapp, Nothing)
            ElseIf value And current Is Nothing Then
                SetColumnValue(Columns.Codigo_Dapp, CType(0, Integer))
            End If
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, so this field lets a
        ''' type that otherwise holds only shared names compile.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These strings are the keys passed to GetColumnValue and SetColumnValue, so each must
        ''' equal the ColumnName set for it in GetTableSchema.
        ''' </summary>
        Public Shared Pk_Sae As String = "PK_SAE"
        Public Shared Codigo_Sae As String = "codigo_sae"
        Public Shared Nome_Sae As String = "nome_sae"
        Public Shared Codigo_Dapp As String = "codigo_dapp"

    End Structure

#End Region

#Region "Shared Table Info Accessors"

    Public Shared ReadOnly Property Pk_SaeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Codigo_SaeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Nome_SaeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Codigo_DappColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

#End Region

#Region "Helpers"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varCodigo_Sae As Short, ByVal varNome_Sae As String, ByVal varCodigo_Dapp As Integer)
        Dim item As New Sae()
        item.Codigo_Sae = varCodigo_Sae
        item.Nome_Sae = varNome_Sae
        item.Codigo_Dapp = varCodigo_Dapp

        ' Saves under the web request's user name when an HttpContext exists; otherwise it uses
        ' the current thread principal's name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Sae As Integer, ByVal varCodigo_Sae As Short, ByVal varNome_Sae As String, ByVal varCodigo_Dapp As Integer)
        Dim item As New Sae()
        item.Pk_Sae = varPk_Sae
        item.Codigo_Sae = varCodigo_Sae
        item.Nome_Sae = varNome_Sae
        item.Codigo_Dapp = varCodigo_Dapp
        ' Clearing IsNew makes Save treat this unloaded object as the existing row varPk_Sae.
        ' Because the parameters are non-nullable, this helper cannot set codigo_sae or
        ' codigo_dapp to null.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region


End Class

End Namespace
