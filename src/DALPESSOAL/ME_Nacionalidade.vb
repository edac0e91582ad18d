' Maps the dbo table ME_Nacionalidade onto a SubSonic active record and list type. The table has
' an auto-increment integer key and two nullable text columns, Sigla and Nacionalidade, each up to
' 255 characters. Constructors and the Schema property build the schema once and register it with
' the named provider before any load, save or query uses the table. String properties read and
' write their columns by name through the Columns structure. Insert and Update save under the
' current web or thread user name, and the collection's Filter method prunes loaded records in
' memory against its where conditions.
#Region "Table Wrapper Class"
Imports System
Imports SubSonic
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Reflection
Imports System.Xml.Serialization
Imports System.Web

Namespace LorroTix.DALPESSOAL
#Region "ME_Nacionalidade CollectionWrapper"
    <Serializable()> _
Public Class Me_NacionalidadeCollection
        Inherits ActiveList(Of Me_Nacionalidade, Me_NacionalidadeCollection)

        ''' <summary>
        ''' Removes, in place, each item whose property value does not equal the value of one of the
        ''' collection's Equals conditions, and returns the same collection.
        ''' </summary>
        Public Function Filter() As Me_NacionalidadeCollection
            ' Walking backwards keeps the not-yet-visited indices stable when an item is removed.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Me_Nacionalidade = Me(i)

                For Each column As Where In Me.wheres
                    Dim removeItem As Boolean = False
                    ' Case-insensitive lookup, so a condition on the column "PK_Nacionalidade"
                    ' reaches the Pk_Nacionalidade property, and "sigla" reaches Sigla.
                    Dim pi As PropertyInfo = item.GetType().GetProperty(column.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim value As Object = pi.GetValue(item, Nothing)
                        Select Case column.Comparison
                            Case Comparison.Equals
                                ' Object.Equals on strings is ordinal and case-sensitive, so a
                                ' Sigla of "PT" fails a condition of "pt" and the item is removed.
                                If Not Object.Equals(value, column.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        ' Further conditions are irrelevant once the item has been removed.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class
#End Region

#Region "ME_Nacionalidade ActiveRecord"
    <Serializable()> _
Partial Public Class Me_Nacionalidade
        Inherits ActiveRecord(Of Me_Nacionalidade)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds the schema before defaults, since both defaults and saving rely on it, then
        ''' MarkNew makes the next save an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub


        ''' <summary>
        ''' ForceDefaults runs only for True; for False no defaults are applied before the record is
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
        ''' Sets defaults and then loads the row by primary key; this path does not mark the record
        ''' new.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by a named column and value instead of the key.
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
        ''' <summary>
        ''' Builds the schema on first use, so shared members such as CreateQuery work before any
        ''' instance exists.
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
        ''' Runs only while IsSchemaInitialized is false. The order in which columns are added, key,
        ''' Sigla, Nacionalidade, fixes the positions 0, 1 and 2 read by the column accessors.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As New TableSchema.Table("ME_Nacionalidade", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns

                Dim colvarPKNacionalidade As New TableSchema.TableColumn(schemaTable)
                colvarPKNacionalidade.ColumnName = "PK_Nacionalidade"
                colvarPKNacionalidade.DataType = DbType.Int32
                colvarPKNacionalidade.MaxLength = 0
                ' Generated by the database, so Insert does not set it.
                colvarPKNacionalidade.AutoIncrement = True
                colvarPKNacionalidade.IsNullable = False
                colvarPKNacionalidade.IsPrimaryKey = True
                colvarPKNacionalidade.IsForeignKey = False
                colvarPKNacionalidade.IsReadOnly = False
                schemaTable.Columns.Add(colvarPKNacionalidade)

                Dim colvarSigla As New TableSchema.TableColumn(schemaTable)
                colvarSigla.ColumnName = "Sigla"
                colvarSigla.DataType = DbType.AnsiString
                colvarSigla.MaxLength = 255
                colvarSigla.AutoIncrement = False
                colvarSigla.IsNullable = True
                colvarSigla.IsPrimaryKey = False
                colvarSigla.IsForeignKey = False
                colvarSigla.IsReadOnly = False
                schemaTable.Columns.Add(colvarSigla)

                Dim colvarNacionalidade As New TableSchema.TableColumn(schemaTable)
                colvarNacionalidade.ColumnName = "Nacionalidade"
                colvarNacionalidade.DataType = DbType.AnsiString
                colvarNacionalidade.MaxLength = 255
                colvarNacionalidade.AutoIncrement = False
                colvarNacionalidade.IsNullable = True
                colvarNacionalidade.IsPrimaryKey = False
                colvarNacionalidade.IsForeignKey = False
                colvarNacionalidade.IsReadOnly = False
                schemaTable.Columns.Add(colvarNacionalidade)

                ' BaseSchema backs the Schema property, and the provider registration under the
                ' table name lets queries resolve the table.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("ME_Nacionalidade", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Returns a query on this table, building the schema if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        <XmlAttribute("Pk_Nacionalidade")> _
        Public Overloads Property Pk_Nacionalidade() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Nacionalidade)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Nacionalidade, value)
            End Set
        End Property

        <XmlAttribute("Sigla")> _
        Public Overloads Property Sigla() As String
            Get
                Return GetColumnValue(Of String)(Columns.Sigla)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Sigla, value)
            End Set
        End Property

        <XmlAttribute("Nacionalidade")> _
        Public Overloads Property Nacionalidade() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nacionalidade)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nacionalidade, value)
            End Set
        End Property

#End Region

#Region "Shared Methods"

        ''' <summary>
        ''' Creates a new record from the two text values and saves it, with the key left to the
        ''' database. The user name comes from the web request's user if an HttpContext exists, else
        ''' from the thread principal.
        ''' </summary>
        Public Shared Sub Insert(ByVal varSigla As String, ByVal varNacionalidade As String)
            Dim item As New Me_Nacionalidade()
            item.Sigla = varSigla
            item.Nacionalidade = varNacionalidade
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


        ''' <summary>
        ''' Fills all three columns in memory without loading the row; IsNew = False makes Save
        ''' update the row with the given key instead of inserting one.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Nacionalidade As Integer, ByVal varSigla As String, ByVal varNacionalidade As String)
            Dim item As New Me_Nacionalidade()
            item.Pk_Nacionalidade = varPk_Nacionalidade
            item.Sigla = varSigla
            item.Nacionalidade = varNacionalidade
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
        ''' Database column names used by the properties; the key column is PK_Nacionalidade,
        ''' differing in case from its property.
        ''' </summary>
        Public Structure Columns

            Public x As Integer
            Public Shared Pk_Nacionalidade As String = "PK_Nacionalidade"
            Public Shared Sigla As String = "Sigla"
            Public Shared Nacionalidade As String = "Nacionalidade"

        End Structure
#End Region

    End Class
#End Region

#Region "Columns"
    Partial Class Me_Nacionalidade

        ''' <summary>
        ''' Positional access; indexes 0, 1 and 2 depend on the add order in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_NacionalidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property SiglaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property NacionalidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

    End Class
#End Region
End Namespace
#End Region
