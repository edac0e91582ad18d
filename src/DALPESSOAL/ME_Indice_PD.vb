' Maps the dbo table ME_Indice_PD onto a SubSonic active record and list type. The table has an
' auto-increment integer key, a nullable integer CodIndice and a nullable text Indice of up to 50
' characters. Every constructor, and the Schema property, first builds the table schema once and
' registers it with the named provider, so later loads, saves and queries can resolve the table.
' Properties read and write column values by name through the Columns structure, while Insert and
' Update build a record in memory and save it under the current web or thread user name. The
' collection's Filter method prunes records already loaded in memory against its stored where
' conditions.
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
#Region "ME_Indice_PD CollectionWrapper"
    <Serializable()> _
Partial Public Class Me_Indice_PdCollection
        Inherits ActiveList(Of Me_Indice_Pd, Me_Indice_PdCollection)

        ''' <summary>
        ''' Removes each loaded item whose property value fails any of the collection's Equals
        ''' conditions, and returns the same, now smaller, collection rather than a copy.
        ''' </summary>
        Public Function Filter() As Me_Indice_PdCollection
            ' Iterates from the last index down to zero so a removal does not shift the items
            ' still to be visited; with 3 items, removing index 2 leaves indices 1 and 0 where
            ' they were.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Me_Indice_Pd = Me(i)

                For Each column As Where In Me.wheres
                    Dim removeItem As Boolean = False
                    ' The property is found by column name ignoring case, so a condition on the
                    ' column "PK_IndicePD" matches the Pk_IndicePD property.
                    Dim pi As PropertyInfo = item.GetType().GetProperty(column.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim value As Object = pi.GetValue(item, Nothing)
                        ' Only an Equals condition can mark the item for removal.
                        Select Case column.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares the boxed values including their types.
                                ' So an Integer CodIndice of 5 does not equal a condition value
                                ' given as the Long 5 or the string "5", and the item is removed.
                                If Not Object.Equals(value, column.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        ' Once the item is gone, its remaining conditions need not be checked.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class
#End Region

#Region "ME_Indice_PD ActiveRecord"
    <Serializable()> _
Partial Public Class Me_Indice_Pd
        Inherits ActiveRecord(Of Me_Indice_Pd)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds the schema before setting defaults, because defaults and later saves need the
        ''' column definitions, then marks the record new so that saving it inserts a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub


        ''' <summary>
        ''' With True, defaults come from ForceDefaults; with False, no defaults are applied at all,
        ''' unlike the parameterless constructor. Either way the record is marked new.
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
        ''' Sets defaults and then loads the row by primary key value; unlike the parameterless
        ''' constructor, this one does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Same sequence as the key constructor, but the row is chosen by a named column and its
        ''' value.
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
        ''' The body runs only while IsSchemaInitialized is false, so repeated constructor calls
        ''' reuse one schema. Columns are added in key, CodIndice, Indice order, which is the order
        ''' the index-based column accessors at the end of the file rely on.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As New TableSchema.Table("ME_Indice_PD", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns

                Dim colvarPKIndicePD As New TableSchema.TableColumn(schemaTable)
                colvarPKIndicePD.ColumnName = "PK_IndicePD"
                colvarPKIndicePD.DataType = DbType.Int32
                colvarPKIndicePD.MaxLength = 0
                ' The database generates the key, so Insert never sets it.
                colvarPKIndicePD.AutoIncrement = True
                colvarPKIndicePD.IsNullable = False
                colvarPKIndicePD.IsPrimaryKey = True
                colvarPKIndicePD.IsForeignKey = False
                colvarPKIndicePD.IsReadOnly = False
                schemaTable.Columns.Add(colvarPKIndicePD)

                Dim colvarCodIndice As New TableSchema.TableColumn(schemaTable)
                colvarCodIndice.ColumnName = "CodIndice"
                colvarCodIndice.DataType = DbType.Int32
                colvarCodIndice.MaxLength = 0
                colvarCodIndice.AutoIncrement = False
                colvarCodIndice.IsNullable = True
                colvarCodIndice.IsPrimaryKey = False
                colvarCodIndice.IsForeignKey = False
                colvarCodIndice.IsReadOnly = False
                schemaTable.Columns.Add(colvarCodIndice)

                Dim colvarIndice As New TableSchema.TableColumn(schemaTable)
                colvarIndice.ColumnName = "Indice"
                colvarIndice.DataType = DbType.AnsiString
                colvarIndice.MaxLength = 50
                colvarIndice.AutoIncrement = False
                colvarIndice.IsNullable = True
                colvarIndice.IsPrimaryKey = False
                colvarIndice.IsForeignKey = False
                colvarIndice.IsReadOnly = False
                schemaTable.Columns.Add(colvarIndice)

                ' Kept in BaseSchema, which the Schema property returns, and registered with the
                ' provider under the table name so that provider queries can resolve it.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("ME_Indice_PD", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Returns a query bound to this table, building the schema first if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        <XmlAttribute("Pk_IndicePD")> _
        Public Overloads Property Pk_IndicePD() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_IndicePD)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_IndicePD, value)
            End Set
        End Property

        <XmlAttribute("CodIndice")> _
        Public Overloads Property CodIndice() As Integer
            Get
                ' A NULL column comes back as 0, so a stored 0 and a NULL look the same here;
                ' CodIndiceHasValue tells them apart.
                Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.CodIndice)
                If Not tmp.HasValue Then
                    Return 0
                Else
                    Return tmp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.CodIndice, value)
            End Set
        End Property

        ''' <summary>
        ''' Not serialized to XML; it only reports or changes whether CodIndice is NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CodIndiceHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.CodIndice).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting False writes NULL. Setting True writes 0 only when the column is NULL
                ' and leaves an existing value, say 7, untouched.
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.CodIndice)
                If Not value Then
                    SetColumnValue(Columns.CodIndice, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.CodIndice, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Indice")> _
        Public Overloads Property Indice() As String
            Get
                Return GetColumnValue(Of String)(Columns.Indice)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Indice, value)
            End Set
        End Property

#End Region

#Region "Shared Methods"

        ''' <summary>
        ''' Creates a new record, sets the two data columns and saves it, leaving the key to the
        ''' database. The user name passed to Save is the web request's user when an HttpContext
        ''' exists, otherwise the current thread principal's name.
        ''' </summary>
        Public Shared Sub Insert(ByVal varCodIndice As Integer, ByVal varIndice As String)
            Dim item As New Me_Indice_Pd()
            item.CodIndice = varCodIndice
            item.Indice = varIndice
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


        ''' <summary>
        ''' Builds the record in memory without reading the database and sets all three columns.
        ''' IsNew is set to False so that Save writes an update for the given key rather than an
        ''' insert. Because CodIndice is an Integer parameter, this path always writes a number to
        ''' it, never NULL.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_IndicePD As Integer, ByVal varCodIndice As Integer, ByVal varIndice As String)
            Dim item As New Me_Indice_Pd()
            item.Pk_IndicePD = varPk_IndicePD
            item.CodIndice = varCodIndice
            item.Indice = varIndice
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
        ''' Holds the database column names the property accessors use; the key's column name is
        ''' PK_IndicePD, which differs in case from the property name.
        ''' </summary>
        Public Structure Columns

            Public x As Integer
            Public Shared Pk_IndicePD As String = "PK_IndicePD"
            Public Shared CodIndice As String = "CodIndice"
            Public Shared Indice As String = "Indice"

        End Structure
#End Region

    End Class
#End Region

#Region "Columns"
    Partial Class Me_Indice_Pd

        ''' <summary>
        ''' Columns are fetched by position, so indexes 0, 1 and 2 must match the order in which
        ''' GetTableSchema adds them.
        ''' </summary>
        Public Shared ReadOnly Property Pk_IndicePDColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property CodIndiceColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property IndiceColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

    End Class
#End Region
End Namespace
#End Region
