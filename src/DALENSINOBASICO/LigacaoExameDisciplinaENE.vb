' Maps the M_LigacaoExameDisciplinaENES table of the SubSonicProviderEnsinoBasico provider to a
' SubSonic ActiveRecord class, plus a matching list type. The table schema is built lazily by
' whichever constructor or static accessor runs first. It is then shared by every instance and
' registered with the provider so that queries can resolve the table. Typed properties read and
' write column values by the names in the nested Columns structure, turning database nulls into 0
' or 1/1/1900 and exposing separate HasValue flags. Static Insert and Update build a record from
' plain arguments and save it under the current web or thread user name, while the list's Filter
' trims already loaded rows in memory.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
    '''<summary>
    ''' Strongly-typed collection for the LigacaoExameDisciplinaENE class.
    '''</summary>
    <Serializable()>
    Public Class LigacaoExameDisciplinaENECollection
        Inherits ActiveList(Of LigacaoExameDisciplinaENE, LigacaoExameDisciplinaENECollection)


        ''' <summary>
        ''' Removes, in place, every loaded item that fails any Equals condition held in wheres, so
        ''' the conditions act as a logical AND. It never queries the database; it only narrows the
        ''' rows the list already holds.
        ''' </summary>
        Public Function Filter() As LigacaoExameDisciplinaENECollection
            ' Walks from the last index down to 0 so that removing the current item cannot shift
            ' any item that has not been visited yet.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As LigacaoExameDisciplinaENE = Me(i)
                For Each condition As Where In wheres
                    ' Reset for each condition, but the loop is left as soon as one condition
                    ' marks the item, so at most one removal happens per item.
                    Dim removeItem As Boolean = False
                    ' ColumnName is looked up as a property name of the item, and the lookup ignores
                    ' case. Conditions may therefore use property names such as Fk_DisciplinaENES or
                    ' the column spelling FK_DisciplinaENES.
                    Dim propInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If propInfo.CanRead Then
                        Dim val As Object = propInfo.GetValue(item, Nothing)
                        Select Case condition.Comparison
                            Case Comparison.Equals
                                ' Object.Equals on boxed values needs the same runtime type as
                                ' well as the same value. For example, an Integer property holding
                                ' 5 matches a parameter value of 5 but not 5L, so that item would
                                ' be removed.
                                If Object.Equals(val, condition.ParameterValue) = False Then
                                    removeItem = True
                                End If
                            ' Any comparison other than Equals leaves removeItem False, so such
                            ' conditions never remove an item here.
                            Case Else
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        ' Leaves the condition loop once the item is gone, so later conditions are
                        ' not tested against a removed item.
                        Exit For
                    End If
                Next
            Next
            ' Returns the same list instance, now holding only the surviving items, so calls can
            ' be chained.
            Return Me
        End Function

    End Class

    '''<summary>
    ''' This is an ActiveRecord class which wraps the M_LigacaoExameDisciplinaENES table.
    '''</summary>
    <Serializable()>
    Public Class LigacaoExameDisciplinaENE
        Inherits ActiveRecord(Of LigacaoExameDisciplinaENE)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds a blank record: it ensures the shared schema exists, applies the SubSonic default
        ''' values and marks the record as new, so Save will insert it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this skips SetDefaults entirely. It applies
        ''' database defaults only when useDatabaseDefaults is True, so passing False leaves every
        ''' column at its unset state.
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
        ''' Loads the row whose primary key equals keyID. No MarkNew call is made, so the load
        ''' decides whether the record counts as existing.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by matching a single column name against a value instead of using the
        ''' primary key.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this first, so the schema is in place before any column value is
        ''' read or written.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Lets static callers reach the schema without creating an instance; the schema is built
        ''' on first access if needed.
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
            ' The guard makes the column list be built and registered only once per type, even
            ' though every constructor and the Schema property come through here.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("M_LigacaoExameDisciplinaENES", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkLigacaoExameDisciplinaENES As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The key is an auto-increment column, so the database assigns it on insert. That
                ' is why Insert never sets it and Update must supply it.
                colvarPkLigacaoExameDisciplinaENES.ColumnName = "PK_LigacaoExameDisciplinaENES"
                colvarPkLigacaoExameDisciplinaENES.DataType = DbType.Int32
                colvarPkLigacaoExameDisciplinaENES.MaxLength = 0
                colvarPkLigacaoExameDisciplinaENES.AutoIncrement = True
                colvarPkLigacaoExameDisciplinaENES.IsNullable = False
                colvarPkLigacaoExameDisciplinaENES.IsPrimaryKey = True
                colvarPkLigacaoExameDisciplinaENES.IsForeignKey = False
                colvarPkLigacaoExameDisciplinaENES.IsReadOnly = False
                schema.Columns.Add(colvarPkLigacaoExameDisciplinaENES)

                Dim colvarFkDisciplinaENES As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Nullable and not flagged as a foreign key in this schema, which is why its
                ' property pairs a 0 fallback with a HasValue flag.
                colvarFkDisciplinaENES.ColumnName = "FK_DisciplinaENES"
                colvarFkDisciplinaENES.DataType = DbType.Int32
                colvarFkDisciplinaENES.MaxLength = 0
                colvarFkDisciplinaENES.AutoIncrement = False
                colvarFkDisciplinaENES.IsNullable = True
                colvarFkDisciplinaENES.IsPrimaryKey = False
                colvarFkDisciplinaENES.IsForeignKey = False
                colvarFkDisciplinaENES.IsReadOnly = False
                schema.Columns.Add(colvarFkDisciplinaENES)

                Dim colvarCodExame As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCodExame.ColumnName = "CodExame"
                colvarCodExame.DataType = DbType.AnsiString
                ' CodExame holds up to 250 ANSI characters, while CreatedBy and ModifiedBy below
                ' allow 50.
                colvarCodExame.MaxLength = 250
                colvarCodExame.AutoIncrement = False
                colvarCodExame.IsNullable = True
                colvarCodExame.IsPrimaryKey = False
                colvarCodExame.IsForeignKey = False
                colvarCodExame.IsReadOnly = False
                schema.Columns.Add(colvarCodExame)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                ' The column order added above (0 key, 1 FK, 2 CodExame, 3 CreatedOn, 4 CreatedBy,
                ' 5 ModifiedOn, 6 ModifiedBy) is the order the ...Column accessors index by, so
                ' adding or reordering columns must keep both in step.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_LigacaoExameDisciplinaENES", schema)
            End If
        End Sub

#End Region
#Region "Query Accessor"

        ''' <summary>
        ''' Starts a SubSonic query over this table; going through Schema makes sure the table is
        ''' defined first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_LigacaoExameDisciplinaENES")>
        Public Property Pk_LigacaoExameDisciplinaENES() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_LigacaoExameDisciplinaENES)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_LigacaoExameDisciplinaENES, value)
            End Set
        End Property

        <XmlAttribute("Fk_DisciplinaENES")>
        Public Property Fk_DisciplinaENES() As Integer
            Get
                ' A null column reads as 0, so a stored 0 and a null look the same here; use
                ' Fk_DisciplinaENESHasValue to tell them apart.
                Dim val As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_DisciplinaENES)
                If val.HasValue = False Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_DisciplinaENES, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property Fk_DisciplinaENESHasValue() As Boolean
            Get
                If (GetColumnValue(Of Int32?)(Columns.Fk_DisciplinaENES)).HasValue = False Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting False stores a database null. Setting True stores 0 only when the column
                ' is currently null, so an existing value is kept, e.g. 7 stays 7.
                Dim val As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_DisciplinaENES)
                If Not value Then
                    SetColumnValue(Columns.Fk_DisciplinaENES, Nothing)
                ElseIf value And Not val.HasValue Then
                    SetColumnValue(Columns.Fk_DisciplinaENES, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CodExame")>
        Public Property CodExame() As String
            Get
                Return GetColumnValue(Of String)(Columns.CodExame)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CodExame, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")>
        Public Property CreatedOn() As Date
            Get
                Dim val As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                If val.HasValue = False Then
                    ' Null dates read as the sentinel 1/1/1900; CreatedOnHasValue reports whether
                    ' a real value is stored.
                    Return #1/1/1900#
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property CreatedOnHasValue() As Boolean
            Get
                If (GetColumnValue(Of Date?)(Columns.CreatedOn)).HasValue = False Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not val.HasValue Then
                    ' Setting the flag True on a null column stores the same 1/1/1900 sentinel
                    ' that the getter returns for null. From then on the column is non-null, and
                    ' that date would be saved.
                    SetColumnValue(Columns.CreatedOn, #1/1/1900#)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")>
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")>
        Public Property ModifiedOn() As Date
            Get
                Dim val As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                If val.HasValue = False Then
                    ' Same null-to-1/1/1900 rule as CreatedOn; check ModifiedOnHasValue before
                    ' trusting the date.
                    Return #1/1/1900#
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If (GetColumnValue(Of Date?)(Columns.ModifiedOn)).HasValue = False Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not val.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, #1/1/1900#)
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")>
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property


#End Region

        '''<summary>
        ''' Inserts a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Insert(ByVal varFk_DisciplinaENES As Integer, ByVal varCodExame As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
            ' The parameterless constructor marks the item new, so Save inserts a row and the
            ' database supplies the key.
            Dim item As LigacaoExameDisciplinaENE = New LigacaoExameDisciplinaENE()

            ' Assigning through the property always stores a value, so Insert can never write a
            ' null FK or null dates.
            item.Fk_DisciplinaENES = varFk_DisciplinaENES

            item.CodExame = varCodExame

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Inside a web request the request user's name is recorded by Save. Otherwise the
            ' thread principal's name is used, so the method also runs outside ASP.NET.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        '''<summary>
        ''' Updates a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Update(ByVal varPk_LigacaoExameDisciplinaENES As Integer, ByVal varFk_DisciplinaENES As Integer, ByVal varCodExame As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
            ' No row is loaded: every column, including CreatedOn and CreatedBy, is overwritten
            ' with the arguments. Callers must therefore pass the existing values for anything
            ' they do not mean to change.
            Dim item As LigacaoExameDisciplinaENE = New LigacaoExameDisciplinaENE()

            item.Pk_LigacaoExameDisciplinaENES = varPk_LigacaoExameDisciplinaENES

            item.Fk_DisciplinaENES = varFk_DisciplinaENES

            item.CodExame = varCodExame

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Clearing IsNew makes Save treat the record as an existing row identified by
            ' varPk_LigacaoExameDisciplinaENES instead of inserting a new one.
            item.IsNew = False

            ' Uses the same web-user-or-thread-principal choice as Insert for the name given to
            ' Save.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#Region "Columns Struct"

        Public Shared ReadOnly Property Pk_LigacaoExameDisciplinaENESColumn() As TableSchema.TableColumn
            Get
                ' Index 0 is the key because it was the first column added in GetTableSchema; the
                ' accessors below follow that same order up to index 6.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DisciplinaENESColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property CodExameColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Holds the column-name strings passed to GetColumnValue and SetColumnValue. Each must
        ''' equal the ColumnName given in GetTableSchema, so renaming a column means changing both
        ''' places.
        ''' </summary>
        Public Structure Columns
            Dim x As Int32
            ''' <summary>
            ''' These are Public Shared fields rather than constants, so any code can reassign them
            ''' at run time and redirect the properties that read them.
            ''' </summary>
            Public Shared Pk_LigacaoExameDisciplinaENES As String = "PK_LigacaoExameDisciplinaENES"
            Public Shared Fk_DisciplinaENES As String = "FK_DisciplinaENES"
            Public Shared CodExame As String = "CodExame"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure

#End Region
    End Class
End Namespace
