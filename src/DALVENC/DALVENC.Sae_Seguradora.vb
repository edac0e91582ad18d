' Wraps two tables, SAE and Seguradoras, as SubSonic ActiveRecord classes registered with the
' "SubSonicProviderVencimentosP" provider, and adds ActiveList collections for Seguradora and
' Sindicato records that can filter themselves in memory. Each record class builds its table
' schema once in a shared GetTableSchema, keeps it in BaseSchema and adds it to the provider.
' Every constructor and the Schema property go through SetSQLProps first, so the schema exists
' before any column is read, loaded or queried. Properties read and write values by the
' column-name strings in the nested Columns structure, while the typed column accessors index
' Schema.Columns by position. Shared Insert and Update helpers fill a fresh item and save it under
' the current web or thread identity.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALVENC

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the SAE table.
    ''' </summary>
    <Serializable()> _
    Public Class Sae
        Inherits ActiveRecord(Of Sae)


#Region ".ctors and Default Settings"
        ''' <summary>
        ''' Builds an unsaved record: the schema is ensured first, then SetDefaults applies the
        ''' defaults, and MarkNew flags the item so a later Save inserts rather than updates.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one skips SetDefaults entirely. Passing True
        ''' applies ForceDefaults instead, and passing False leaves every column without defaults.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Wraps SetDefaults so the constructors that load a row apply the same defaults as the
        ''' parameterless one before loading overwrites them.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key, codigo_sae, equals keyID. MarkNew is not called here,
        ''' so the state after a load is whatever LoadByKey leaves.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName is a database column name, as held in the Columns structure (for example
        ''' "nome_sae"), and the first matching row is loaded through LoadByParam.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared so that both the instance constructors and the shared Schema property can make
        ''' sure the table schema is registered before it is used.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region


#Region "Schema and Query Accessor"
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Lazy build for shared callers such as CreateQuery or the typed column accessors,
                ' which may run before any Sae instance has been constructed.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' The IsSchemaInitialized guard makes the build run once per type, so repeated
            ' constructor calls reuse the same schema rather than adding the columns again.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("SAE", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
                Dim colvarCodigoSae As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCodigoSae.ColumnName = "codigo_sae"
                colvarCodigoSae.DataType = DbType.Int32
                ' Integer columns carry a MaxLength of 0; only the string column sets a length.
                colvarCodigoSae.MaxLength = 0
                colvarCodigoSae.AutoIncrement = False
                colvarCodigoSae.IsNullable = False
                ' codigo_sae is the key and is not auto-increment, so the caller must supply it.
                ' This is why Insert takes varCodigo_Sae as an argument.
                colvarCodigoSae.IsPrimaryKey = True
                colvarCodigoSae.IsForeignKey = False
                colvarCodigoSae.IsReadOnly = False
                schema.Columns.Add(colvarCodigoSae)

                Dim colvarNomeSae As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNomeSae.ColumnName = "nome_sae"
                ' DbType.String is a Unicode type, unlike the AnsiString columns of Seguradoras,
                ' and values are capped at 50 characters.
                colvarNomeSae.DataType = DbType.String
                colvarNomeSae.MaxLength = 50
                colvarNomeSae.AutoIncrement = False
                colvarNomeSae.IsNullable = True
                colvarNomeSae.IsPrimaryKey = False
                colvarNomeSae.IsForeignKey = False
                colvarNomeSae.IsReadOnly = False
                schema.Columns.Add(colvarNomeSae)

                Dim colvarCodigoDapp As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCodigoDapp.ColumnName = "codigo_dapp"
                colvarCodigoDapp.DataType = DbType.Int32
                colvarCodigoDapp.MaxLength = 0
                colvarCodigoDapp.AutoIncrement = False
                ' codigo_dapp allows NULL, which is why the Codigo_Dapp property reads it as a
                ' nullable Integer and pairs it with Codigo_DappHasValue.
                colvarCodigoDapp.IsNullable = True
                colvarCodigoDapp.IsPrimaryKey = False
                colvarCodigoDapp.IsForeignKey = False
                colvarCodigoDapp.IsReadOnly = False
                schema.Columns.Add(colvarCodigoDapp)

                ' BaseSchema is set before the provider registration, so the Schema property and
                ' the typed accessors see the same table object that queries use.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("SAE", schema)
            End If
        End Sub

        ''' <summary>
        ''' Reading Schema triggers the lazy build, so a query can be created without first
        ''' constructing a Sae.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"
        <XmlAttribute("Codigo_Sae")> _
        Public Property Codigo_Sae() As Integer
            Get
                ' The key is non-nullable, so it is read directly as Integer with no NULL
                ' handling.
                Return GetColumnValue(Of Integer)(Columns.Codigo_Sae)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Codigo_Sae, value)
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
                ' A NULL codigo_dapp reads as 0, so 0 cannot be told apart from NULL here;
                ' Codigo_DappHasValue makes that distinction.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Codigo_Dapp)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Codigo_Dapp, value)
            End Set
        End Property

        ''' <summary>
        ''' Left out of XML serialization because it mirrors Codigo_Dapp. Setting False stores NULL.
        ''' Setting True stores 0 only when the column is NULL, so True on a row holding 7 keeps the
        ''' 7.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Codigo_DappHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Codigo_Dapp) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim record = GetColumnValue(Of Integer?)(Columns.Codigo_Dapp)
                If Not value Then
                    SetColumnValue(Columns.Codigo_Dapp, Nothing)
                ElseIf value And record Is Nothing Then
                    SetColumnValue(Columns.Codigo_Dapp, 0)
                End If
            End Set
        End Property

#End Region


#Region "Inserts and Updates"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Overloads Shared Sub Insert(ByVal varCodigo_Sae As Integer, ByVal varNome_Sae As String, ByVal varCodigo_Dapp As Integer)
            ' A new Sae is marked new, so Save inserts; the key comes from varCodigo_Sae, not from
            ' the database.
            Dim item As New Sae()
            item.Codigo_Sae = varCodigo_Sae
            item.Nome_Sae = varNome_Sae
            ' The Integer parameter cannot carry NULL, so passing 0 stores 0 in codigo_dapp, not
            ' NULL.
            item.Codigo_Dapp = varCodigo_Dapp
            ' The name passed to Save is the web request's user when the call happens inside an
            ' HTTP request. Otherwise it is the current thread principal's name.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Overloads Shared Sub Update(ByVal varCodigo_Sae As Integer, ByVal varNome_Sae As String, ByVal varCodigo_Dapp As Integer)
            Dim item As New Sae()
            item.Codigo_Sae = varCodigo_Sae
            item.Nome_Sae = varNome_Sae
            item.Codigo_Dapp = varCodigo_Dapp
            ' Clearing IsNew makes Save update the row keyed by Codigo_Sae without loading it
            ' first. All three columns are assigned from the arguments, so each one is what gets
            ' written.
            item.IsNew = False
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region


#Region "Typed Columns"

        Public Shared ReadOnly Property Codigo_SaeColumn() As TableSchema.TableColumn
            Get
                ' Positions follow the order in which GetTableSchema adds the columns: 0 is
                ' codigo_sae, 1 is nome_sae and 2 is codigo_dapp. Reordering the Add calls shifts
                ' these accessors.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Nome_SaeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Codigo_DappColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

#End Region


#Region "Columns Struct"
        ''' <summary>
        ''' Holds the column names used by GetColumnValue, SetColumnValue and LoadByParam. Each
        ''' string must match the ColumnName given in GetTableSchema.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance member, and this field
            ''' is there only to meet that rule.
            ''' </summary>
            Dim x As Integer
            Public Shared Codigo_Sae As String = "codigo_sae"
            Public Shared Nome_Sae As String = "nome_sae"
            Public Shared Codigo_Dapp As String = "codigo_dapp"
        End Structure

#End Region

    End Class
    ''' <summary>
    ''' Strongly-typed collection for the Seguradora class.
    ''' </summary>
    <Serializable()> _
    Public Class SeguradoraCollection
        Inherits ActiveList(Of Seguradora, SeguradoraCollection)
        ''' <summary>
        ''' Empty constructor. The filter conditions that Filter reads come from the inherited
        ''' wheres list.
        ''' </summary>
        Public Sub New()
        End Sub


        ''' <summary>
        ''' Removes in place every item that fails an Equals condition and returns the same list,
        ''' not a copy. The loop runs from the last index down so that a removal never shifts an
        ''' item not yet visited. For example, with three items, removing index 2 leaves indexes 0
        ''' and 1 where they were.
        ''' </summary>
        Public Function Filter() As SeguradoraCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Seguradora = Me(i)
                ' An item is checked against each condition in turn, and the first condition it
                ' fails removes it.
                For Each colvalue As SubSonic.Where In Me.wheres
                    Dim remove As Boolean = False
                    ' ColumnName is looked up as a property name, and GetProperty ignores case
                    ' here. It may spell the property as declared (Nome) or as the database
                    ' column (NOME). A name with no matching property yields Nothing here,
                    ' and the next line then throws.
                    Dim val As System.Reflection.PropertyInfo = item.GetType.GetProperty(colvalue.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    ' A property with no getter is skipped and never causes a removal.
                    If val.CanRead Then
                        Dim paramvalue As Object = val.GetValue(item, Nothing)
                        ' Only Equals conditions can remove items. Any other comparison leaves the
                        ' item in the list.
                        Select Case colvalue.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals is type-sensitive, and a Nothing property value
                                ' matches only a Nothing parameter. A boxed Integer 5 is not equal
                                ' to a Long 5, so a Numero condition given 5L removes every item.
                                ' A Nothing Nome is removed unless the parameter is Nothing too.
                                If Not Object.Equals(paramvalue, colvalue.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' The item has already left the list, so checking its remaining conditions
                        ' would be pointless.
                        Exit For
                    End If
                Next
            Next
            ' Returning Me lets a caller chain calls on the filtered list.
            Return Me
        End Function

    End Class
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the Seguradoras table.
    ''' </summary>
    <Serializable()> _
    Public Class Seguradora
        Inherits ActiveRecord(Of Seguradora)


#Region ".ctors and Default Settings"
        ''' <summary>
        ''' Same construction sequence as Sae: ensure the schema, apply defaults, then mark new so
        ''' Save inserts.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Skips SetDefaults. True applies ForceDefaults instead, and False leaves the columns
        ''' without defaults.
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
        ''' keyID is matched against NUMERO, the key column of Seguradoras.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName must be a database column name from Columns, such as "NOME" or "Email".
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region


#Region "Schema and Query Accessor"
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Builds the schema on first shared access, for example from CreateQuery or
                ' NumeroColumn.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' Built once per type, guarded in the same way as the Sae schema.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("Seguradoras", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
                Dim colvarNumero As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNumero.ColumnName = "NUMERO"
                colvarNumero.DataType = DbType.Int32
                colvarNumero.MaxLength = 0
                ' NUMERO is an auto-increment key, so Insert takes no number and leaves it for the
                ' database to assign, while Update needs it to find the row.
                colvarNumero.AutoIncrement = True
                colvarNumero.IsNullable = False
                colvarNumero.IsPrimaryKey = True
                colvarNumero.IsForeignKey = False
                colvarNumero.IsReadOnly = False
                schema.Columns.Add(colvarNumero)

                Dim colvarNome As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNome.ColumnName = "NOME"
                ' AnsiString is a non-Unicode type, capped at 50 characters for NOME and NConta
                ' and at 255 for the two address columns and Email.
                colvarNome.DataType = DbType.AnsiString
                colvarNome.MaxLength = 50
                colvarNome.AutoIncrement = False
                colvarNome.IsNullable = True
                colvarNome.IsPrimaryKey = False
                colvarNome.IsForeignKey = False
                colvarNome.IsReadOnly = False
                schema.Columns.Add(colvarNome)

                Dim colvarNConta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNConta.ColumnName = "NConta"
                colvarNConta.DataType = DbType.AnsiString
                colvarNConta.MaxLength = 50
                colvarNConta.AutoIncrement = False
                colvarNConta.IsNullable = True
                colvarNConta.IsPrimaryKey = False
                colvarNConta.IsForeignKey = False
                colvarNConta.IsReadOnly = False
                schema.Columns.Add(colvarNConta)

                Dim colvarMorada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarMorada.ColumnName = "Morada"
                colvarMorada.DataType = DbType.AnsiString
                colvarMorada.MaxLength = 255
                colvarMorada.AutoIncrement = False
                colvarMorada.IsNullable = True
                colvarMorada.IsPrimaryKey = False
                colvarMorada.IsForeignKey = False
                colvarMorada.IsReadOnly = False
                schema.Columns.Add(colvarMorada)

                Dim colvarMorada2 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarMorada2.ColumnName = "Morada2"
                colvarMorada2.DataType = DbType.AnsiString
                colvarMorada2.MaxLength = 255
                colvarMorada2.AutoIncrement = False
                colvarMorada2.IsNullable = True
                colvarMorada2.IsPrimaryKey = False
                colvarMorada2.IsForeignKey = False
                colvarMorada2.IsReadOnly = False
                schema.Columns.Add(colvarMorada2)

                Dim colvarIDCodigoPostal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarIDCodigoPostal.ColumnName = "IDCodigoPostal"
                colvarIDCodigoPostal.DataType = DbType.Int32
                colvarIDCodigoPostal.MaxLength = 0
                colvarIDCodigoPostal.AutoIncrement = False
                ' IDCodigoPostal allows NULL, so its property maps NULL to 0 and has a HasValue
                ' companion.
                colvarIDCodigoPostal.IsNullable = True
                colvarIDCodigoPostal.IsPrimaryKey = False
                colvarIDCodigoPostal.IsForeignKey = False
                colvarIDCodigoPostal.IsReadOnly = False
                schema.Columns.Add(colvarIDCodigoPostal)

                Dim colvarEmail As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarEmail.ColumnName = "Email"
                colvarEmail.DataType = DbType.AnsiString
                colvarEmail.MaxLength = 255
                colvarEmail.AutoIncrement = False
                colvarEmail.IsNullable = True
                colvarEmail.IsPrimaryKey = False
                colvarEmail.IsForeignKey = False
                colvarEmail.IsReadOnly = False
                schema.Columns.Add(colvarEmail)

                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("Seguradoras", schema)
            End If
        End Sub

        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"
        ''' <summary>
        ''' The XML attribute is named Numero even though the database column is NUMERO.
        ''' </summary>
        <XmlAttribute("Numero")> _
        Public Property Numero() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Numero)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Numero, value)
            End Set
        End Property

        <XmlAttribute("Nome")> _
        Public Property Nome() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property

        <XmlAttribute("NConta")> _
        Public Property NConta() As String
            Get
                Return GetColumnValue(Of String)(Columns.NConta)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NConta, value)
            End Set
        End Property

        <XmlAttribute("Morada")> _
        Public Property Morada() As String
            Get
                Return GetColumnValue(Of String)(Columns.Morada)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Morada, value)
            End Set
        End Property

        <XmlAttribute("Morada2")> _
        Public Property Morada2() As String
            Get
                Return GetColumnValue(Of String)(Columns.Morada2)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Morada2, value)
            End Set
        End Property

        <XmlAttribute("IDCodigoPostal")> _
        Public Property IDCodigoPostal() As Integer
            Get
                ' A NULL IDCodigoPostal reads as 0, so IDCodigoPostalHasValue must be used to tell
                ' the two apart.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.IDCodigoPostal)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.IDCodigoPostal, value)
            End Set
        End Property

        ''' <summary>
        ''' Works like Codigo_DappHasValue: False stores NULL, and True stores 0 only when the
        ''' column is currently NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IDCodigoPostalHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.IDCodigoPostal) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim record = GetColumnValue(Of Integer?)(Columns.IDCodigoPostal)
                If Not value Then
                    SetColumnValue(Columns.IDCodigoPostal, Nothing)
                ElseIf value And record Is Nothing Then
                    SetColumnValue(Columns.IDCodigoPostal, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Email")> _
        Public Property Email() As String
            Get
                Return GetColumnValue(Of String)(Columns.Email)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Email, value)
            End Set
        End Property

#End Region


#Region "Inserts and Updates"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Overloads Shared Sub Insert(ByVal varNome As String, ByVal varNConta As String, ByVal varMorada As String, ByVal varMorada2 As String, ByVal varIDCodigoPostal As Integer, ByVal varEmail As String)
            ' Numero is never set here, so the key comes from the auto-increment column when Save
            ' inserts.
            Dim item As New Seguradora()
            item.Nome = varNome
            item.NConta = varNConta
            item.Morada = varMorada
            item.Morada2 = varMorada2
            ' An Integer argument cannot express NULL, so passing 0 stores 0 rather than NULL.
            item.IDCodigoPostal = varIDCodigoPostal
            item.Email = varEmail
            ' The audit name comes from the web user inside a request and from the thread
            ' principal otherwise.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Overloads Shared Sub Update(ByVal varNumero As Integer, ByVal varNome As String, ByVal varNConta As String, ByVal varMorada As String, ByVal varMorada2 As String, ByVal varIDCodigoPostal As Integer, ByVal varEmail As String)
            Dim item As New Seguradora()
            item.Numero = varNumero
            item.Nome = varNome
            item.NConta = varNConta
            item.Morada = varMorada
            item.Morada2 = varMorada2
            item.IDCodigoPostal = varIDCodigoPostal
            item.Email = varEmail
            ' With IsNew cleared, Save updates the row whose NUMERO equals varNumero. All six data
            ' columns are assigned from the arguments, so a caller changing one field must pass
            ' the current values of the others.
            item.IsNew = False
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region


#Region "Typed Columns"

        Public Shared ReadOnly Property NumeroColumn() As TableSchema.TableColumn
            Get
                ' Indexes 0 to 6 follow the add order in GetTableSchema: NUMERO, NOME, NConta,
                ' Morada, Morada2, IDCodigoPostal, Email.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property NContaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property MoradaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Morada2Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property IDCodigoPostalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property EmailColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

#End Region


#Region "Columns Struct"
        ''' <summary>
        ''' These strings keep the exact column spelling from the schema, with NUMERO and NOME in
        ''' upper case and the rest in mixed case.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Numero As String = "NUMERO"
            Public Shared Nome As String = "NOME"
            Public Shared NConta As String = "NConta"
            Public Shared Morada As String = "Morada"
            Public Shared Morada2 As String = "Morada2"
            Public Shared IDCodigoPostal As String = "IDCodigoPostal"
            Public Shared Email As String = "Email"
        End Structure

#End Region

    End Class
    ''' <summary>
    ''' Strongly-typed collection for the Sindicato class.
    ''' </summary>
    <Serializable()> _
    Public Class SindicatoCollection
        Inherits ActiveList(Of Sindicato, SindicatoCollection)
        Public Sub New()
        End Sub


        ''' <summary>
        ''' Follows the same in-place, back-to-front removal as SeguradoraCollection.Filter,
        ''' matching conditions against Sindicato properties by reflection.
        ''' </summary>
        Public Function Filter() As SindicatoCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Sindicato = Me(i)
                For Each colvalue As SubSonic.Where In Me.wheres
                    Dim remove As Boolean = False
                    ' ColumnName must match a Sindicato property name apart from case, or
                    ' this yields Nothing and the next line throws.
                    Dim val As System.Reflection.PropertyInfo = item.GetType.GetProperty(colvalue.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If val.CanRead Then
                        Dim paramvalue As Object = val.GetValue(item, Nothing)
                        ' Only Equals conditions remove items; any other comparison leaves them.
                        Select Case colvalue.Comparison
                            Case SubSonic.Comparison.Equals
                                ' A Nothing property value equals only Nothing, and the parameter
                                ' must be of the same type as the property to compare equal.
                                If Not Object.Equals(paramvalue, colvalue.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' Stops checking conditions for an item once it has been removed.
                        Exit For
                    End If
                Next
            Next
            ' Returns the same list after the removals, not a filtered copy.
            Return Me
        End Function

    End Class

End Namespace
