' Maps the dbo.Profissao_MISI_Apagada table of the SubSonicProviderMISI provider to an
' ActiveRecord entity and a list type. Its columns repeat those of Profissao_MISI under its own
' identity key, plus two nullable integer columns, FK_ProfissaoMISI and FK_ProfissaoMISIValido.
' The schema is built once in GetTableSchema, kept in BaseSchema and registered with the provider.
' Constructors, Schema, CreateQuery and the index-based column accessors all rely on it. Nullable
' integers are exposed as an Integer that reads NULL as 0, paired with a HasValue flag. The shared
' Insert and Update write every column and save under the current user name, while Filter prunes
' loaded items in memory.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALMISI
    ''' <summary>
    ''' Strongly-typed collection for the Profissao_Misi_Apagada class.
    ''' </summary>
    <Serializable()> _
    Public Class Profissao_Misi_ApagadaCollection
        Inherits ActiveList(Of Profissao_Misi_Apagada, Profissao_Misi_ApagadaCollection)
        Public Sub New()
        End Sub


        ''' <summary>
        ''' Narrows the already loaded list without a query. An item is removed as soon as any
        ''' Equals where fails for it, and the same collection is returned.
        ''' </summary>
        Public Function Filter() As Profissao_Misi_ApagadaCollection
            ' Iterates backwards because Remove closes the gap at the current index, which would
            ' otherwise make a forward loop skip the next item.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Profissao_Misi_Apagada = Me(i)
                For Each col As Where In Me.wheres
                    ' Reset for each where, so only the where currently being tested can decide
                    ' removal.
                    Dim shouldRemove As Boolean = False
                    ' GetProperty matches names ignoring case, so a where's column name must be
                    ' spelled like a property here apart from case, for example Fk_ProfissaoMISI
                    ' or FK_ProfissaoMISI.
                    Dim val As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    ' A where whose column has no matching property leaves val as Nothing, and
                    ' this line then throws, so only column names of this class may be used.
                    If val.CanRead Then
                        Dim propValue As Object = val.GetValue(item, Nothing)
                        ' Wheres with a comparison other than Equals fall through without effect
                        ' and never remove anything.
                        Select Case col.Comparison
                            Case Comparison.Equals
                                ' The property value is compared boxed, so types must agree: an
                                ' Integer 3 where matches Fk_ProfissaoMISI 3, but a Long 3 or the
                                ' String "3" does not. Because the nullable columns read NULL as
                                ' 0, a where of 0 keeps NULL rows too.
                                If Not Object.Equals(propValue, col.ParameterValue) Then
                                    shouldRemove = True
                                End If
                                Exit Select

                        End Select
                    End If
                    If shouldRemove Then
                        Me.Remove(item)
                        ' Leaves the where loop once the item is removed, so later wheres do not
                        ' test it again.
                        Exit For
                    End If
                Next
            Next

            ' The caller's instance itself is returned, already pruned.
            Return Me
        End Function
    End Class
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the Profissao_MISI_Apagada table.
    ''' </summary>
    <Serializable()> _
    Public Class Profissao_Misi_Apagada
        Inherits ActiveRecord(Of Profissao_Misi_Apagada)
#Region " Constructors "
        ''' <summary>
        ''' SetSQLProps must run first so the schema is in place before defaults are set; MarkNew
        ''' then flags the record as not yet stored.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Passing False skips default values entirely. Passing True applies ForceDefaults rather
        ''' than SetDefaults, and the record is marked new either way.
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
        ''' Sets defaults, then loads by the PK_ProfissaoMISIApagada value in keyID, without calling
        ''' MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by a named column, for instance Columns.Fk_ProfissaoMISI with a key value taken
        ''' from Profissao_Misi.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub
#End Region

#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Safe to call repeatedly: the build in GetTableSchema is skipped once IsSchemaInitialized
        ''' reports true.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Ensures the schema exists before returning it, so shared members work without
        ''' constructing a record.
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

            If Not IsSchemaInitialized Then

                'columns
                Dim newSchema As TableSchema.Table = New TableSchema.Table("Profissao_MISI_Apagada", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
                newSchema.Columns = New TableSchema.TableColumnCollection
                newSchema.SchemaName = "dbo"
                ' Eight columns are added in this order: PK_ProfissaoMISIApagada,
                ' FK_ProfissaoMISI, FK_ProfissaoMISIValido, CodProf, Profissao, Classe_id,
                ' IDWingaN, IDWingaT. The accessors in Typed Columns read indexes 0 to 7 in this
                ' same order.
                Dim idColumn As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                idColumn.ColumnName = "PK_ProfissaoMISIApagada"
                idColumn.DataType = DbType.Int32
                idColumn.MaxLength = 0
                ' Identity key generated by the database; Insert leaves it unset and Update
                ' supplies it.
                idColumn.AutoIncrement = True
                idColumn.IsNullable = False
                idColumn.IsPrimaryKey = True
                idColumn.IsForeignKey = False
                idColumn.IsReadOnly = False

                newSchema.Columns.Add(idColumn)

                Dim Fk_ProfissaoMISIColumn As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                ' Declared with IsForeignKey False, so the schema defines no relationship and the
                ' value is a plain nullable integer with no check against another table.
                Fk_ProfissaoMISIColumn.ColumnName = "FK_ProfissaoMISI"
                Fk_ProfissaoMISIColumn.DataType = DbType.Int32
                Fk_ProfissaoMISIColumn.MaxLength = 0
                Fk_ProfissaoMISIColumn.AutoIncrement = False
                Fk_ProfissaoMISIColumn.IsNullable = True
                Fk_ProfissaoMISIColumn.IsPrimaryKey = False
                Fk_ProfissaoMISIColumn.IsForeignKey = False
                Fk_ProfissaoMISIColumn.IsReadOnly = False

                newSchema.Columns.Add(Fk_ProfissaoMISIColumn)

                Dim Fk_ProfissaoMISIValidoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                ' A second nullable integer, with the same settings as FK_ProfissaoMISI.
                Fk_ProfissaoMISIValidoColumn.ColumnName = "FK_ProfissaoMISIValido"
                Fk_ProfissaoMISIValidoColumn.DataType = DbType.Int32
                Fk_ProfissaoMISIValidoColumn.MaxLength = 0
                Fk_ProfissaoMISIValidoColumn.AutoIncrement = False
                Fk_ProfissaoMISIValidoColumn.IsNullable = True
                Fk_ProfissaoMISIValidoColumn.IsPrimaryKey = False
                Fk_ProfissaoMISIValidoColumn.IsForeignKey = False
                Fk_ProfissaoMISIValidoColumn.IsReadOnly = False

                newSchema.Columns.Add(Fk_ProfissaoMISIValidoColumn)

                Dim CodProfColumn As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                CodProfColumn.ColumnName = "CodProf"
                CodProfColumn.DataType = DbType.AnsiString
                CodProfColumn.MaxLength = 50
                CodProfColumn.AutoIncrement = False
                CodProfColumn.IsNullable = True
                CodProfColumn.IsPrimaryKey = False
                CodProfColumn.IsForeignKey = False
                CodProfColumn.IsReadOnly = False

                newSchema.Columns.Add(CodProfColumn)

                Dim ProfissaoColumn As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                ProfissaoColumn.ColumnName = "Profissao"
                ProfissaoColumn.DataType = DbType.AnsiString
                ProfissaoColumn.MaxLength = 255
                ProfissaoColumn.AutoIncrement = False
                ProfissaoColumn.IsNullable = True
                ProfissaoColumn.IsPrimaryKey = False
                ProfissaoColumn.IsForeignKey = False
                ProfissaoColumn.IsReadOnly = False

                newSchema.Columns.Add(ProfissaoColumn)

                Dim Classe_IdColumn As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                ' Stored as Classe_id in the database while the property is Classe_Id; Filter
                ' still resolves it because its property lookup ignores case.
                Classe_IdColumn.ColumnName = "Classe_id"
                Classe_IdColumn.DataType = DbType.AnsiString
                Classe_IdColumn.MaxLength = 50
                Classe_IdColumn.AutoIncrement = False
                Classe_IdColumn.IsNullable = True
                Classe_IdColumn.IsPrimaryKey = False
                Classe_IdColumn.IsForeignKey = False
                Classe_IdColumn.IsReadOnly = False

                newSchema.Columns.Add(Classe_IdColumn)

                Dim IDWingaNColumn As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                IDWingaNColumn.ColumnName = "IDWingaN"
                IDWingaNColumn.DataType = DbType.Int32
                IDWingaNColumn.MaxLength = 0
                IDWingaNColumn.AutoIncrement = False
                IDWingaNColumn.IsNullable = True
                IDWingaNColumn.IsPrimaryKey = False
                IDWingaNColumn.IsForeignKey = False
                IDWingaNColumn.IsReadOnly = False

                newSchema.Columns.Add(IDWingaNColumn)

                Dim IDWingaTColumn As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                IDWingaTColumn.ColumnName = "IDWingaT"
                IDWingaTColumn.DataType = DbType.AnsiString
                IDWingaTColumn.MaxLength = 50
                IDWingaTColumn.AutoIncrement = False
                IDWingaTColumn.IsNullable = True
                IDWingaTColumn.IsPrimaryKey = False
                IDWingaTColumn.IsForeignKey = False
                IDWingaTColumn.IsReadOnly = False

                newSchema.Columns.Add(IDWingaTColumn)


                ' Registered under Profissao_MISI_Apagada with the same provider that
                ' Profissao_MISI uses, so both tables are queried through one provider.
                BaseSchema = newSchema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderMISI").AddSchema("Profissao_MISI_Apagada", newSchema)
            End If
        End Sub
#End Region

#Region " Query Accessor "
        ''' <summary>
        ''' Query over this table, built from Schema so the schema is ready first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region " Props "
        ''' <summary>
        ''' XML uses the property's spelling, Pk_ProfissaoMISIApagada, not the column's
        ''' PK_ProfissaoMISIApagada.
        ''' </summary>
        <XmlAttribute("Pk_ProfissaoMISIApagada")> _
        Public Property Pk_ProfissaoMISIApagada() As Integer
            Get
                Return Me.GetColumnValue(Of Integer)(Columns.Pk_ProfissaoMISIApagada)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_ProfissaoMISIApagada, value)
            End Set
        End Property

        <XmlAttribute("Fk_ProfissaoMISI")> _
        Public Property Fk_ProfissaoMISI() As Integer
            Get
                ' NULL comes back as 0, so 0 alone does not show whether the column is set; check
                ' Fk_ProfissaoMISIHasValue.
                Return Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfissaoMISI).GetValueOrDefault
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_ProfissaoMISI, value)
            End Set
        End Property
        ''' <summary>
        ''' Not serialized, so after an XML round trip a NULL value returns as 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ProfissaoMISIHasValue() As Boolean
            Get
                Return Not Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfissaoMISI) Is Nothing
            End Get
            Set(value As Boolean)
                ' False clears the column to NULL. True fills in 0 only when the column is NULL
                ' and otherwise leaves the value alone: 5 stays 5.
                If Not value Then
                    SetColumnValue(Columns.Fk_ProfissaoMISI, Nothing)
                Else
                    If value And Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfissaoMISI) Is Nothing Then
                        SetColumnValue(Columns.Fk_ProfissaoMISI, 0)
                    End If
                End If
            End Set
        End Property
        <XmlAttribute("Fk_ProfissaoMISIValido")> _
        Public Property Fk_ProfissaoMISIValido() As Integer
            Get
                ' Same NULL-as-0 reading as Fk_ProfissaoMISI; pair it with
                ' Fk_ProfissaoMISIValidoHasValue.
                Return Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfissaoMISIValido).GetValueOrDefault
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_ProfissaoMISIValido, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_ProfissaoMISIValidoHasValue() As Boolean
            Get
                Return Not Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfissaoMISIValido) Is Nothing
            End Get
            Set(value As Boolean)
                ' Setting False stores NULL; setting True on a NULL column stores 0 and keeps any
                ' other value.
                If Not value Then
                    SetColumnValue(Columns.Fk_ProfissaoMISIValido, Nothing)
                Else
                    If value And Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfissaoMISIValido) Is Nothing Then
                        SetColumnValue(Columns.Fk_ProfissaoMISIValido, 0)
                    End If
                End If
            End Set
        End Property
        <XmlAttribute("CodProf")> _
        Public Property CodProf() As String
            Get
                Return Me.GetColumnValue(Of String)(Columns.CodProf)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CodProf, value)
            End Set
        End Property

        <XmlAttribute("Profissao")> _
        Public Property Profissao() As String
            Get
                Return Me.GetColumnValue(Of String)(Columns.Profissao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Profissao, value)
            End Set
        End Property

        <XmlAttribute("Classe_Id")> _
        Public Property Classe_Id() As String
            Get
                Return Me.GetColumnValue(Of String)(Columns.Classe_Id)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Classe_Id, value)
            End Set
        End Property

        <XmlAttribute("IDWingaN")> _
        Public Property IDWingaN() As Integer
            Get
                ' Reads NULL as 0, the same way as the two FK properties.
                Return Me.GetColumnValue(Of Nullable(Of Integer))(Columns.IDWingaN).GetValueOrDefault
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.IDWingaN, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property IDWingaNHasValue() As Boolean
            Get
                Return Not Me.GetColumnValue(Of Nullable(Of Integer))(Columns.IDWingaN) Is Nothing
            End Get
            Set(value As Boolean)
                ' False stores NULL, and True turns only a NULL into 0.
                If Not value Then
                    SetColumnValue(Columns.IDWingaN, Nothing)
                Else
                    If value And Me.GetColumnValue(Of Nullable(Of Integer))(Columns.IDWingaN) Is Nothing Then
                        SetColumnValue(Columns.IDWingaN, 0)
                    End If
                End If
            End Set
        End Property
        <XmlAttribute("IDWingaT")> _
        Public Property IDWingaT() As String
            Get
                Return Me.GetColumnValue(Of String)(Columns.IDWingaT)
            End Get
            Set(value As String)
                SetColumnValue(Columns.IDWingaT, value)
            End Set
        End Property

#End Region

#Region " ForeignKey Properties "


#End Region

#Region " Typed Columns "

        ''' <summary>
        ''' Creates and saves a new row, leaving the key to the database. The three integer
        ''' parameters are plain Integers, so FK_ProfissaoMISI, FK_ProfissaoMISIValido and IDWingaN
        ''' are always saved as numbers and never as NULL.
        ''' </summary>
        Public Shared Sub Insert(varFk_ProfissaoMISI As Integer, varFk_ProfissaoMISIValido As Integer, varCodProf As String, varProfissao As String, varClasse_Id As String, varIDWingaN As Integer, varIDWingaT As String)
            Dim item As New Profissao_Misi_Apagada()

            item.Fk_ProfissaoMISI = varFk_ProfissaoMISI
            item.Fk_ProfissaoMISIValido = varFk_ProfissaoMISIValido
            item.CodProf = varCodProf
            item.Profissao = varProfissao
            item.Classe_Id = varClasse_Id
            item.IDWingaN = varIDWingaN
            item.IDWingaT = varIDWingaT

            ' Outside a web request HttpContext.Current is Nothing, so the user name for Save
            ' comes from the thread principal instead.
            If Not HttpContext.Current Is Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Rewrites every column of the row keyed by varPk_ProfissaoMISIApagada from the arguments
        ''' alone; nothing is loaded first, so omitted values are not preserved.
        ''' </summary>
        Public Shared Sub Update(varPk_ProfissaoMISIApagada As Integer, varFk_ProfissaoMISI As Integer, varFk_ProfissaoMISIValido As Integer, varCodProf As String, varProfissao As String, varClasse_Id As String, varIDWingaN As Integer, varIDWingaT As String)
            Dim item As New Profissao_Misi_Apagada()

            item.Pk_ProfissaoMISIApagada = varPk_ProfissaoMISIApagada
            item.Fk_ProfissaoMISI = varFk_ProfissaoMISI
            item.Fk_ProfissaoMISIValido = varFk_ProfissaoMISIValido
            item.CodProf = varCodProf
            item.Profissao = varProfissao
            item.Classe_Id = varClasse_Id
            item.IDWingaN = varIDWingaN
            item.IDWingaT = varIDWingaT
            ' Changes the record, which the constructor made new, into one that Save treats as
            ' existing, so the call updates rather than inserts.
            item.IsNew = False
            If Not HttpContext.Current Is Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

        Public Shared ReadOnly Property Pk_ProfissaoMISIApagadaColumn() As TableSchema.TableColumn
            Get
                ' Column indexes here differ from Profissao_Misi because of the two extra FK
                ' columns: CodProf is index 3 here but index 1 there.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ProfissaoMISIColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ProfissaoMISIValidoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property CodProfColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property ProfissaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property Classe_IdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property IDWingaNColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property IDWingaTColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
#End Region

#Region " Columns Struct "
        ''' <summary>
        ''' The strings must equal the ColumnName values set in GetTableSchema, including PK_, FK_
        ''' and Classe_id casing, since properties and LoadByParam look columns up by them.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_ProfissaoMISIApagada As String = "PK_ProfissaoMISIApagada"
            Public Shared Fk_ProfissaoMISI As String = "FK_ProfissaoMISI"
            Public Shared Fk_ProfissaoMISIValido As String = "FK_ProfissaoMISIValido"
            Public Shared CodProf As String = "CodProf"
            Public Shared Profissao As String = "Profissao"
            Public Shared Classe_Id As String = "Classe_id"
            Public Shared IDWingaN As String = "IDWingaN"
            Public Shared IDWingaT As String = "IDWingaT"

        End Structure

#End Region

    End Class
End Namespace
