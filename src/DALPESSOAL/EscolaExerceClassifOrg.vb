' Maps the dbo.EscolaExerceClassifOrg table onto a SubSonic active record with typed properties,
' and adds a list type that can filter already loaded records in memory. The record's column
' definitions are built once per type on first use and registered with the named provider.
' Constructors, property accessors, typed column accessors and the query factory all reach the
' columns through that shared schema, either by the names held in Columns or by position. Nullable
' integer and date columns are exposed as non-null values with a default, each paired with a
' HasValue flag that reveals and sets null. Shared Insert and Update build a record from arguments
' and save it under the current web user's or thread principal's name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Controller class for EscolaExerceClassifOrg
    ''' </summary>
    <Serializable()> _
    Public Class EscolaExerceClassifOrgCollection
        Inherits ActiveList(Of EscolaExerceClassifOrg, EscolaExerceClassifOrgCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Removes in place every record that fails any Where in the inherited wheres list and
        ''' returns this same collection, not a copy, so the caller's list is changed. Only Equals
        ''' conditions are tested; a Where with any other comparison never removes a record, and
        ''' with no Wheres nothing is removed.
        ''' </summary>
        Public Function Filter() As EscolaExerceClassifOrgCollection
            ' Walks from the last index down so that removing the record at i leaves the indices
            ' still to visit (0 to i-1) unchanged; walking upward would skip the record that
            ' slides into a freed slot.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim obj As EscolaExerceClassifOrg = Me(i)
                ' A record stays only if it passes every Where in the list.
                For Each av As Where In wheres
                    Dim bRemove As Boolean = False
                    ' The Where column name is looked up as a property name on the record,
                    ' ignoring case, so the property spelling (Nif, Pk_EscolaExerceClassifOrg) and
                    ' the database column spelling (NIF, PK_EscolaExerceClassifOrg) both match.
                    Dim val As System.Reflection.PropertyInfo = obj.GetType().GetProperty(av.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If val.CanRead Then
                        ' The value comes through the property getter, so nullable columns arrive
                        ' already defaulted: a null Fk_EscolaExerce reads as 0 and a null date as
                        ' 1 January 1900, so an Equals 0 condition on Fk_EscolaExerce keeps rows
                        ' whose value is null.
                        Dim testVal As Object = val.GetValue(obj, Nothing)
                        Select Case av.Comparison

                            Case SubSonic.Comparison.Equals

                                ' Object.Equals compares type as well as value, so a property
                                ' holding Integer 5 matches a parameter of Integer 5 but not one
                                ' of Long 5 or String "5".
                                If Not Object.Equals(testVal, av.ParameterValue) Then

                                    bRemove = True
                                End If

                        End Select
                    End If
                    If bRemove Then

                        Me.Remove(obj)
                        ' One failed condition is enough to drop the record, so the remaining
                        ' Wheres are not checked for it.
                        Exit For
                    End If

                Next

            Next
            Return Me

        End Function

    End Class

    ''' <summary>
    ''' Active Record object which wraps the dbo.EscolaExerceClassifOrg table.
    ''' </summary>
    <Serializable()> _
    Public Class EscolaExerceClassifOrg
        Inherits ActiveRecord(Of EscolaExerceClassifOrg)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record: the schema is ensured before anything else so the column
        ''' definitions exist for the later steps, then defaults are applied, then the record is
        ''' marked new so that saving inserts it.
        ''' </summary>
        Public Sub New()

            SetSQLProps()
            InitSetDefaults()
            MarkNew()

        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this skips SetDefaults; True calls ForceDefaults
        ''' instead, and False leaves the columns without defaults. In both cases the record is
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
        ''' Loads an existing row by its primary key value; unlike the two constructors above, this
        ''' one does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)

            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)

        End Sub

        ''' <summary>
        ''' Loads by matching the named column to the given value; take the name from Columns so it
        ''' matches the schema spelling, for example "NIF" rather than "Nif".
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)

            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)

        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Shared because the schema belongs to the type, not to an instance; every constructor
        ''' calls it first, and it does nothing once the schema has been built.
        ''' </summary>
        Protected Shared Sub SetSQLProps() '  GetTableSchema()

            GetTableSchema()

        End Sub

        ''' <summary>
        ''' Builds the schema on demand, so the typed column properties and CreateQuery work before
        ''' any record has been constructed.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema stays Nothing only until the first build; after that the cached table
                ' is returned.
                If BaseSchema Is Nothing Then
                    SetSQLProps()

                End If
                Return BaseSchema

            End Get

        End Property

        ''' <summary>
        ''' Builds the table definition only while IsSchemaInitialized is false. The order of the
        ''' Columns.Add calls fixes the positions read by the typed column properties, 0 for the key
        ''' through 13 for DeletedBy, so a new column goes at the end or those indexes must change
        ''' with it.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tblSchema As TableSchema.Table = New TableSchema.Table("EscolaExerceClassifOrg", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                tblSchema.Columns = New TableSchema.TableColumnCollection
                tblSchema.SchemaName = "dbo"
                'columns
                Dim colvarPk_EscolaExerceClassifOrg As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarPk_EscolaExerceClassifOrg.ColumnName = "PK_EscolaExerceClassifOrg"
                colvarPk_EscolaExerceClassifOrg.DataType = DbType.Int32
                colvarPk_EscolaExerceClassifOrg.MaxLength = 0
                ' The key is generated by the database on insert, which is why Insert never
                ' assigns Pk_EscolaExerceClassifOrg.
                colvarPk_EscolaExerceClassifOrg.AutoIncrement = True
                colvarPk_EscolaExerceClassifOrg.IsNullable = False
                colvarPk_EscolaExerceClassifOrg.IsPrimaryKey = True
                colvarPk_EscolaExerceClassifOrg.IsForeignKey = False
                colvarPk_EscolaExerceClassifOrg.IsReadOnly = False
                tblSchema.Columns.Add(colvarPk_EscolaExerceClassifOrg)

                ' Although named like a foreign key, the column is not flagged as one, so no
                ' relation is declared for it here; it is nullable, which Fk_EscolaExerceHasValue
                ' exposes.
                Dim colvarFk_EscolaExerce As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarFk_EscolaExerce.ColumnName = "Fk_EscolaExerce"
                colvarFk_EscolaExerce.DataType = DbType.Int32
                colvarFk_EscolaExerce.MaxLength = 0
                colvarFk_EscolaExerce.AutoIncrement = False
                colvarFk_EscolaExerce.IsNullable = True
                colvarFk_EscolaExerce.IsPrimaryKey = False
                colvarFk_EscolaExerce.IsForeignKey = False
                colvarFk_EscolaExerce.IsReadOnly = False
                tblSchema.Columns.Add(colvarFk_EscolaExerce)

                Dim colvarNif As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Upper-case column name while the property is Nif; Columns.Nif holds the same
                ' upper-case text so lookups by name agree.
                colvarNif.ColumnName = "NIF"
                colvarNif.DataType = DbType.AnsiString
                ' AnsiString lengths are 50 for NIF, 10 for each Cod column and 250 for the three
                ' user name columns.
                colvarNif.MaxLength = 50
                colvarNif.AutoIncrement = False
                colvarNif.IsNullable = True
                colvarNif.IsPrimaryKey = False
                colvarNif.IsForeignKey = False
                colvarNif.IsReadOnly = False
                tblSchema.Columns.Add(colvarNif)

                Dim colvarCodME As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCodME.ColumnName = "CodME"
                colvarCodME.DataType = DbType.AnsiString
                colvarCodME.MaxLength = 10
                colvarCodME.AutoIncrement = False
                colvarCodME.IsNullable = True
                colvarCodME.IsPrimaryKey = False
                colvarCodME.IsForeignKey = False
                colvarCodME.IsReadOnly = False
                tblSchema.Columns.Add(colvarCodME)

                Dim colvarCodSE As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCodSE.ColumnName = "CodSE"
                colvarCodSE.DataType = DbType.AnsiString
                colvarCodSE.MaxLength = 10
                colvarCodSE.AutoIncrement = False
                colvarCodSE.IsNullable = True
                colvarCodSE.IsPrimaryKey = False
                colvarCodSE.IsForeignKey = False
                colvarCodSE.IsReadOnly = False
                tblSchema.Columns.Add(colvarCodSE)

                Dim colvarCodCAP As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCodCAP.ColumnName = "CodCAP"
                colvarCodCAP.DataType = DbType.AnsiString
                colvarCodCAP.MaxLength = 10
                colvarCodCAP.AutoIncrement = False
                colvarCodCAP.IsNullable = True
                colvarCodCAP.IsPrimaryKey = False
                colvarCodCAP.IsForeignKey = False
                colvarCodCAP.IsReadOnly = False
                tblSchema.Columns.Add(colvarCodCAP)

                Dim colvarCodDiv As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCodDiv.ColumnName = "CodDiv"
                colvarCodDiv.DataType = DbType.AnsiString
                colvarCodDiv.MaxLength = 10
                colvarCodDiv.AutoIncrement = False
                colvarCodDiv.IsNullable = True
                colvarCodDiv.IsPrimaryKey = False
                colvarCodDiv.IsForeignKey = False
                colvarCodDiv.IsReadOnly = False
                tblSchema.Columns.Add(colvarCodDiv)

                Dim colvarCodSub As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCodSub.ColumnName = "CodSub"
                colvarCodSub.DataType = DbType.AnsiString
                colvarCodSub.MaxLength = 10
                colvarCodSub.AutoIncrement = False
                colvarCodSub.IsNullable = True
                colvarCodSub.IsPrimaryKey = False
                colvarCodSub.IsForeignKey = False
                colvarCodSub.IsReadOnly = False
                tblSchema.Columns.Add(colvarCodSub)

                ' Audit columns follow as three nullable date and user name pairs; the dates are
                ' read through the defaulting DateTime properties below.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarDeletedBy)

                ' BaseSchema set here is what the Schema property returns from now on.
                BaseSchema = tblSchema
                'add this schema to the provider
                '(the provider allows a schema to be looked up by table name)
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("EscolaExerceClassifOrg", tblSchema)
            End If

        End Sub

        ''' <summary>
        ''' Each call returns a fresh Query bound to this table's schema.
        ''' </summary>
        Public Shared Function CreateQuery() As Query

            Return New Query(Schema)

        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_EscolaExerceClassifOrg")> _
        Public Property Pk_EscolaExerceClassifOrg As Integer
            Get
                ' Read as a non-nullable Integer because the schema declares the key not nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_EscolaExerceClassifOrg)

            End Get

            Set(value As Integer)
                SetColumnValue(Columns.Pk_EscolaExerceClassifOrg, value)

            End Set

        End Property

        <XmlAttribute("Fk_EscolaExerce")> _
        Public Property Fk_EscolaExerce As Integer
            Get
                ' Read as Integer? so a database null can be detected; it is reported as 0, so 0
                ' and null look the same here and Fk_EscolaExerceHasValue is the way to tell them
                ' apart.
                Dim result As Integer? = _
                    GetColumnValue(Of Integer?)(Columns.Fk_EscolaExerce)
                If Not result.HasValue Then

                    Return 0
                Else
                    Return result.Value
                End If


            End Get

            Set(ByVal value As Integer)
                ' Always stores a non-null value: assigning 0 stores 0, not null. To store null,
                ' set Fk_EscolaExerceHasValue to False after any assignment here, since a later
                ' assignment makes the value non-null again.
                SetColumnValue(Columns.Fk_EscolaExerce, value)

            End Set

        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of XML, so after an XML round trip a null value comes back
        ''' through the Fk_EscolaExerce attribute as 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscolaExerceHasValue As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_EscolaExerce).HasValue

            End Get

            Set(ByVal value As Boolean)
                ' Worked cases: False stores null whatever the current value; True on a null
                ' column stores 0; True on a column holding 7 leaves 7 unchanged.
                Dim control As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_EscolaExerce)
                If Not value Then
                    SetColumnValue(Columns.Fk_EscolaExerce, Nothing)

                ElseIf value And Not control.HasValue Then
                    SetColumnValue(Columns.Fk_EscolaExerce, 0)

                End If


            End Set

        End Property

        <XmlAttribute("Nif")> _
        Public Property Nif As String
            Get
                Return GetColumnValue(Of String)(Columns.Nif)

            End Get

            Set(value As String)
                SetColumnValue(Columns.Nif, value)

            End Set

        End Property

        <XmlAttribute("CodME")> _
        Public Property CodME As String
            Get
                Return GetColumnValue(Of String)(Columns.CodME)

            End Get

            Set(value As String)
                SetColumnValue(Columns.CodME, value)

            End Set

        End Property


        <XmlAttribute("CodSE")> _
        Public Property CodSE As String
            Get
                Return GetColumnValue(Of String)(Columns.CodSE)

            End Get

            Set(value As String)
                SetColumnValue(Columns.CodSE, value)

            End Set

        End Property


        <XmlAttribute("CodCAP")> _
        Public Property CodCAP As String
            Get
                Return GetColumnValue(Of String)(Columns.CodCAP)

            End Get

            Set(value As String)
                SetColumnValue(Columns.CodCAP, value)

            End Set

        End Property

        <XmlAttribute("CodDiv")> _
        Public Property CodDiv As String
            Get
                Return GetColumnValue(Of String)(Columns.CodDiv)

            End Get

            Set(value As String)
                SetColumnValue(Columns.CodDiv, value)

            End Set

        End Property

        <XmlAttribute("CodSub")> _
        Public Property CodSub As String
            Get
                Return GetColumnValue(Of String)(Columns.CodSub)

            End Get

            Set(value As String)
                SetColumnValue(Columns.CodSub, value)

            End Set

        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As DateTime
            Get
                ' A null reads as 1 January 1900, which looks the same as a stored value of that
                ' date; CreatedOnHasValue tells the two apart.
                Dim result As DateTime? = _
                    GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not result.HasValue Then

                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If


            End Get

            Set(ByVal value As DateTime)
                ' Always stores a real date, and Insert and Update go through this setter, so they
                ' never write null to CreatedOn.
                SetColumnValue(Columns.CreatedOn, value)

            End Set

        End Property

        ''' <summary>
        ''' Same pattern as Fk_EscolaExerceHasValue: False stores null, True on a null column stores
        ''' 1 January 1900, True on a set date leaves it.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue

            End Get

            Set(ByVal value As Boolean)
                Dim control As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)

                ElseIf value And Not control.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))

                End If


            End Set

        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)

            End Get

            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)

            End Set

        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As DateTime
            Get
                ' Same null-to-1900 reading as CreatedOn; use ModifiedOnHasValue to detect null.
                Dim result As DateTime? = _
                    GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not result.HasValue Then

                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If


            End Get

            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)

            End Set

        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue

            End Get

            Set(ByVal value As Boolean)
                Dim control As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)

                ElseIf value And Not control.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))

                End If


            End Set

        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)

            End Get

            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)

            End Set

        End Property

        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn As DateTime
            Get
                ' Same null-to-1900 reading as CreatedOn; use DeletedOnHasValue to detect null.
                Dim result As DateTime? = _
                    GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If Not result.HasValue Then

                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If


            End Get

            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)

            End Set

        End Property

        <XmlIgnore()> _
        Public Property DeletedOnHasValue As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue

            End Get

            Set(ByVal value As Boolean)
                Dim control As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)

                ElseIf value And Not control.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))

                End If


            End Set

        End Property

        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)

            End Get

            Set(value As String)
                SetColumnValue(Columns.DeletedBy, value)

            End Set

        End Property


#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Methods"

#End Region

#Region "Shared Methods"

        ''' <summary>
        ''' Inserts one new row from the arguments; the key is left out because the database
        ''' generates it. The Integer and DateTime parameters cannot be null, so Fk_EscolaExerce and
        ''' the three date columns are always written with a value; to leave them null, build a
        ''' record and clear the HasValue flags before saving instead.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_EscolaExerce As Integer, varNif As String, varCodME As String,
                                 varCodSE As String, varCodCAP As String, varCodDiv As String, varCodSub As String,
                                 varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime,
                                 varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)

            Dim item As New EscolaExerceClassifOrg()

            item.Fk_EscolaExerce = varFk_EscolaExerce
            item.Nif = varNif
            item.CodME = varCodME
            item.CodSE = varCodSE
            item.CodCAP = varCodCAP
            item.CodDiv = varCodDiv
            item.CodSub = varCodSub
            ' Dates are stored as given, so a caller passing 1 January 1900 gets a value that
            ' later reads back the same as a null would.
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' Inside an HTTP request the save runs under the request user's name, otherwise under
            ' the current thread principal's name.
            If System.Web.HttpContext.Current IsNot Nothing Then

                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else

                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

        ''' <summary>
        ''' Overwrites the row with the given key using every argument, without loading it first, so
        ''' callers must pass the current values of any columns they do not mean to change. As with
        ''' Insert, Fk_EscolaExerce and the date columns cannot be set to null here.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_EscolaExerceClassifOrg As Integer, ByVal varFk_EscolaExerce As Integer, varNif As String, varCodME As String, varCodSE As String,
                                  varCodCAP As String, varCodDiv As String, varCodSub As String, varCreatedOn As DateTime,
                                  varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)

            Dim item As New EscolaExerceClassifOrg()

            item.Pk_EscolaExerceClassifOrg = varPk_EscolaExerceClassifOrg
            item.Fk_EscolaExerce = varFk_EscolaExerce
            item.Nif = varNif
            item.CodME = varCodME
            item.CodSE = varCodSE
            item.CodCAP = varCodCAP
            item.CodDiv = varCodDiv
            item.CodSub = varCodSub
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            ' Clearing IsNew makes Save treat the record as the existing row with the key assigned
            ' above rather than inserting a new one.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then

                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else

                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Positional lookup into the schema: index 0 is the first column added in GetTableSchema,
        ''' and, for example, NifColumn reads index 2, the third added, "NIF".
        ''' </summary>
        Public Shared ReadOnly Property Pk_EscolaExerceClassifOrgColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)

            End Get

        End Property

        Public Shared ReadOnly Property Fk_EscolaExerceColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)

            End Get

        End Property

        Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)

            End Get

        End Property

        Public Shared ReadOnly Property CodMEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)

            End Get

        End Property

        Public Shared ReadOnly Property CodSEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)

            End Get

        End Property

        Public Shared ReadOnly Property CodCAPColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)

            End Get

        End Property

        Public Shared ReadOnly Property CodDivColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)

            End Get

        End Property

        Public Shared ReadOnly Property CodSubColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)

            End Get

        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)

            End Get

        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)

            End Get

        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)

            End Get

        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)

            End Get

        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)

            End Get

        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)

            End Get

        End Property

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Holds the database column names used by every property getter and setter; each string
        ''' must equal the ColumnName given for that column in GetTableSchema.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance field to compile; this
            ''' field is there to satisfy that rule.
            ''' </summary>
            Dim x As Integer

            Public Shared Pk_EscolaExerceClassifOrg As String = "PK_EscolaExerceClassifOrg"
            Public Shared Fk_EscolaExerce As String = "Fk_EscolaExerce"
            ''' <summary>
            ''' Upper case to match the schema column, even though the property is spelled Nif.
            ''' </summary>
            Public Shared Nif As String = "NIF"
            Public Shared CodME As String = "CodME"
            Public Shared CodSE As String = "CodSE"
            Public Shared CodCAP As String = "CodCAP"
            Public Shared CodDiv As String = "CodDiv"
            Public Shared CodSub As String = "CodSub"

            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"

        End Structure

#End Region

    End Class

End Namespace
