' Pairs a typed list of CodigosGrupo records with the record class itself, which maps rows of the
' dbo CodigosGrupo table through SubSonic's ActiveRecord base. The record builds its five-column
' schema once, on the first constructor call or Schema access, and registers it with the provider.
' Properties then get and set values by the names in the Columns structure. The list's Filter
' prunes loaded items in memory against the where conditions already collected on the list,
' reading item values through reflection. Static Insert and Update fill a fresh record and save it
' under the current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL

    ''' <summary>
    ''' Strongly-typed collection for the CodigosGrupo class.
    ''' </summary>
    <Serializable> _
    Public Class CodigosGrupoCollection
        Inherits ActiveList(Of CodigosGrupo, CodigosGrupoCollection)

        ''' <summary>
        ''' Creates an empty list. Items and where conditions come through the ActiveList base.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Removes in place each item that fails an Equals condition and returns the same list
        ''' instance, not a copy. Conditions with any other comparison never remove an item.
        ''' Example: with conditions CodME = 3 and CodGrupo = "A", an item holding 3 and "B" fails
        ''' the second condition and is removed.
        ''' </summary>
        Public Function Filter() As CodigosGrupoCollection
            ' Walks from the end so that removing item i does not shift the indexes still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As CodigosGrupo = Me(i)
                For Each where As Where In Me.wheres
                    Dim remove As Boolean = False
                    ' The case-insensitive lookup lets a condition on "CODME" or "codme" match the
                    ' CodME property.
                    Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                    If pi.CanRead Then
                        Dim value As Object = pi.GetValue(item, Nothing)
                        Select Case where.Comparison
                            Case Comparison.Equals
                                ' Compares boxed values by both type and value. An Integer 5
                                ' condition matches a CodME of 5, but a Long 5 does not. A NULL
                                ' CodME is read as 0 here.
                                If Not Object.Equals(value, where.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' One failing condition is enough. Leaving the inner loop stops further
                        ' checks on an item that has already been removed.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function


    End Class

    ''' <summary>
    ''' An ActiveRecord class which can be used as a base class for persistent objects. The ActiveRecord
    ''' uses Reflection to query the database for information that is defined at design-time.
    ''' </summary>
    <Serializable> _
    Public Class CodigosGrupo
        Inherits ActiveRecord(Of CodigosGrupo)

        ''' <summary>
        ''' Creates an unsaved record with the schema and defaults in place. MarkNew makes Save
        ''' insert a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Does not call SetDefaults. ForceDefaults runs only when asked, and then the record is
        ''' marked new.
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
        ''' Loads the row whose PK_CodigoGrupo equals keyID, after defaults have been set.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row whose named column equals columnValue. Use a Columns constant for the
        ''' name.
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
        ''' Builds the schema on demand, so static members work before any record exists.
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


            ' The build runs once; later calls see IsSchemaInitialized and reuse BaseSchema.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("CodigosGrupo", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                ' The add order below fixes the indexes 0 to 4 used by the column properties at
                ' the end of the class.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                Dim colvarPkCodigoGrupo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkCodigoGrupo.ColumnName = "PK_CodigoGrupo"
                colvarPkCodigoGrupo.DataType = DbType.Int32
                colvarPkCodigoGrupo.MaxLength = 0
                ' The database generates this key, so Insert leaves Pk_CodigoGrupo unset.
                colvarPkCodigoGrupo.AutoIncrement = True
                colvarPkCodigoGrupo.IsNullable = False
                colvarPkCodigoGrupo.IsPrimaryKey = True
                colvarPkCodigoGrupo.IsForeignKey = False
                colvarPkCodigoGrupo.IsReadOnly = False
                schema.Columns.Add(colvarPkCodigoGrupo)

                Dim colvarCodGrupo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCodGrupo.ColumnName = "CodGrupo"
                colvarCodGrupo.DataType = DbType.AnsiString
                colvarCodGrupo.MaxLength = 50
                colvarCodGrupo.AutoIncrement = False
                colvarCodGrupo.IsNullable = True
                colvarCodGrupo.IsPrimaryKey = False
                colvarCodGrupo.IsForeignKey = False
                colvarCodGrupo.IsReadOnly = False
                schema.Columns.Add(colvarCodGrupo)

                Dim colvarDescricaoGrupo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDescricaoGrupo.ColumnName = "DescricaoGrupo"
                colvarDescricaoGrupo.DataType = DbType.AnsiString
                colvarDescricaoGrupo.MaxLength = 255
                colvarDescricaoGrupo.AutoIncrement = False
                colvarDescricaoGrupo.IsNullable = True
                colvarDescricaoGrupo.IsPrimaryKey = False
                colvarDescricaoGrupo.IsForeignKey = False
                colvarDescricaoGrupo.IsReadOnly = False
                schema.Columns.Add(colvarDescricaoGrupo)

                Dim colvarCodME As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCodME.ColumnName = "CodME"
                colvarCodME.DataType = DbType.Int32
                colvarCodME.MaxLength = 0
                colvarCodME.AutoIncrement = False
                colvarCodME.IsNullable = True
                colvarCodME.IsPrimaryKey = False
                colvarCodME.IsForeignKey = False
                colvarCodME.IsReadOnly = False
                schema.Columns.Add(colvarCodME)

                ' CodGrupoPai has the same type and length as CodGrupo (non-Unicode, 50
                ' characters) and is not declared as a foreign key.
                Dim colvarCodGrupoPai As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCodGrupoPai.ColumnName = "CodGrupoPai"
                colvarCodGrupoPai.DataType = DbType.AnsiString
                colvarCodGrupoPai.MaxLength = 50
                colvarCodGrupoPai.AutoIncrement = False
                colvarCodGrupoPai.IsNullable = True
                colvarCodGrupoPai.IsPrimaryKey = False
                colvarCodGrupoPai.IsForeignKey = False
                colvarCodGrupoPai.IsReadOnly = False
                schema.Columns.Add(colvarCodGrupoPai)


                ' The schema is stored before it is registered, so Schema reads BaseSchema from
                ' now on. The provider learns the table under the name given above.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("CodigosGrupo", schema)
            End If
        End Sub

        ''' <summary>
        ''' Starts a query over this table. Going through Schema makes sure the schema is built.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function


        ''' <summary>
        ''' The non-nullable key is read as a plain Integer, so it has no HasValue companion.
        ''' </summary>
        <XmlAttribute("Pk_CodigoGrupo")> _
        Public Property Pk_CodigoGrupo() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_CodigoGrupo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_CodigoGrupo, value)
            End Set
        End Property

        <XmlAttribute("CodGrupo")> _
        Public Property CodGrupo() As String
            Get
                Return GetColumnValue(Of String)(Columns.CodGrupo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CodGrupo, value)
            End Set
        End Property

        <XmlAttribute("DescricaoGrupo")> _
        Public Property DescricaoGrupo() As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoGrupo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DescricaoGrupo, value)
            End Set
        End Property

        <XmlAttribute("CodME")> _
        Public Property CodME() As Integer
            Get
                ' A NULL CodME reads as 0. Use CodMEHasValue to tell NULL from a stored 0.
                Return GetColumnValue(Of Integer?)(Columns.CodME).GetValueOrDefault(0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.CodME, value)
            End Set
        End Property

        ''' <summary>
        ''' Not serialized to XML. False writes NULL. True writes 0 only when the column is NULL;
        ''' for example, NULL becomes 0 while a stored 7 stays 7.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CodMEHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.CodME).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim tempObj As Integer? = GetColumnValue(Of Integer?)(Columns.CodME)

                If Not value Then
                    ' We're trying to set this object into the Un-Initialized State
                    SetColumnValue(Columns.CodME, Nothing)
                Else
                    ' We're trying to initialize this property if it is not already initialized
                    If (value = True) And Not tempObj.HasValue Then
                        SetColumnValue(Columns.CodME, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' A String can hold Nothing directly, so this column gets no HasValue companion property.
        ''' </summary>
        <XmlAttribute("CodGrupoPai")> _
        Public Property CodGrupoPai() As String
            Get
                Return GetColumnValue(Of String)(Columns.CodGrupoPai)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CodGrupoPai, value)
            End Set
        End Property


        ''' <summary>
        ''' Inserts a new row from the arguments. CodME is always given a value, so this path never
        ''' leaves it NULL.
        ''' </summary>
        Public Shared Sub Insert(ByVal varCodGrupo As String, ByVal varDescricaoGrupo As String, ByVal varCodME As Integer, ByVal varCodGrupoPai As String)
            Dim item As New CodigosGrupo()

            item.CodGrupo = varCodGrupo

            item.DescricaoGrupo = varDescricaoGrupo

            item.CodME = varCodME

            item.CodGrupoPai = varCodGrupoPai

            ' Without a web request, the thread principal's name is passed to Save instead.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Rewrites the row with the given key using only the arguments, without reading the row
        ''' first.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_CodigoGrupo As Integer, ByVal varCodGrupo As String, ByVal varDescricaoGrupo As String, ByVal varCodME As Integer, ByVal varCodGrupoPai As String)
            Dim item As New CodigosGrupo()

            item.Pk_CodigoGrupo = varPk_CodigoGrupo

            item.CodGrupo = varCodGrupo

            item.DescricaoGrupo = varDescricaoGrupo

            item.CodME = varCodME

            item.CodGrupoPai = varCodGrupoPai

            ' Marking the record as not new turns the Save into an update keyed on Pk_CodigoGrupo.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


#Region " Columns Struct "
        ''' <summary>
        ''' These are positional lookups tied to the add order in GetTableSchema: 0 is the key, 1
        ''' CodGrupo, 2 DescricaoGrupo, 3 CodME and 4 CodGrupoPai.
        ''' </summary>
        Public Shared ReadOnly Property Pk_CodigoGrupoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property CodGrupoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoGrupoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property CodMEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CodGrupoPaiColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        ''' <summary>
        ''' Holds the column names used by every accessor. Each must match a ColumnName set in
        ''' GetTableSchema.
        ''' </summary>
        Public Structure Columns
            Public Shared Pk_CodigoGrupo As String = "PK_CodigoGrupo"
            Public Shared CodGrupo As String = "CodGrupo"
            Public Shared DescricaoGrupo As String = "DescricaoGrupo"
            Public Shared CodME As String = "CodME"
            Public Shared CodGrupoPai As String = "CodGrupoPai"
            ''' <summary>
            ''' A VB structure must declare at least one instance member, and this field fills that
            ''' need; the names above are Shared.
            ''' </summary>
            Dim x As Integer
        End Structure
#End Region

    End Class

End Namespace
