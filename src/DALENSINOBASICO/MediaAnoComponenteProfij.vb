' Maps rows of the C_MediaAnoComponenteProfij table in the dbo schema to SubSonic active-record
' objects, and provides a typed collection that can prune records already loaded into memory. The
' record class builds its table schema once and registers it with the SubSonicProviderEnsinoBasico
' provider. Every constructor, and the shared Schema property, goes through that setup before any
' column is read or written. Typed properties read and write column values by the names in the
' Columns structure; they turn database nulls into 0 or 1 January 1900, and each nullable column
' also has a separate HasValue flag. The shared Insert and Update methods build a record from
' their arguments and save it under the current web user's name or the thread's user name.
Imports InovarMais.Core
Imports System
Imports System.Collections.Generic
Imports System.Runtime.SerializationInfo
Imports System.Web
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization
Imports System.Security.Permissions

Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' Typed list of MediaAnoComponenteProfij records. Filter applies the collection's wheres list
    ''' to the records already held in memory and does not run a database query.
    ''' </summary>
    <Serializable()> _
    Public Class MediaAnoComponenteProfijCollection
        Inherits ActiveList(Of MediaAnoComponenteProfij, MediaAnoComponenteProfijCollection)
        Public Sub New()
        End Sub


        ''' <summary>
        ''' Removes in place each record that fails an Equals condition in wheres, and returns the
        ''' same collection rather than a copy. Example: with one condition FK_AnoEscolar Equals a
        ''' boxed Integer 3, a record whose Fk_AnoEscolar is 3 stays and one with 0 is removed. A
        ''' boxed Long 3 would remove both, because Object.Equals between a boxed Integer and a
        ''' boxed Long is False.
        ''' </summary>
        Public Function Filter() As MediaAnoComponenteProfijCollection
            ' The loop walks from the last index down. Removing the current record therefore never
            ' shifts the position of a record that has not been visited yet.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As MediaAnoComponenteProfij = Me(i)
                For Each Where As SubSonic.Where In wheres
                    ' remove starts False for each condition. The property lookup below ignores
                    ' case, so a condition on the schema name PK_MediaAnoComponenteProfij matches
                    ' the property Pk_MediaAnoComponenteProfij.
                    Dim remove As Boolean = False

                    'build a method to handle each comparison
                    'remember -- this is a looping structure - 
                    'don't put a return value inside it

                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        ' Values come from the typed getters, which return 0 or 1 January 1900 for
                        ' null columns rather than Nothing. An Equals condition whose value is
                        ' Nothing therefore never matches a nullable numeric or date column, and
                        ' the record is removed.
                        Dim value As Object = prop.GetValue(item, Nothing)

                        Select Case Where.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(value, Where.ParameterValue) Then
                                    remove = True
                                End If

                            ' Only Equals is acted on. Any other comparison leaves remove False,
                            ' so it never removes a record.
                            Case Else

                        End Select
                    End If

                    If remove Then
                        Me.Remove(item)


                        ' This leaves only the loop over conditions, so a removed record is not
                        ' tested again. The outer loop goes on with the next lower index, which
                        ' the removal did not move.
                        Exit For

                    End If



                Next
            Next
            ' Returning Me allows calls to be chained. The caller's collection has already been
            ' changed at this point.
            Return Me
        End Function

    End Class

    ''' <summary>
    ''' One row of C_MediaAnoComponenteProfij. Column values are held by the SubSonic base record
    ''' and are reached through GetColumnValue and SetColumnValue, using the names in Columns.
    ''' </summary>
    <Serializable()> _
    Public Class MediaAnoComponenteProfij
        Inherits ActiveRecord(Of MediaAnoComponenteProfij)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record with application-side defaults. MarkNew makes a later Save
        ''' insert a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' With useDatabaseDefaults True, ForceDefaults runs instead of SetDefaults. With False,
        ''' neither default routine runs before the record is marked new.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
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
        ''' Loads an existing row by its primary key. Unlike the parameterless constructor, this one
        ''' does not call MarkNew. The schema is set up first because loading needs it.
        ''' </summary>
        Public Sub New(keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row whose columnName column equals columnValue, after the same schema setup
        ''' and defaults as the key constructor.
        ''' </summary>
        Public Sub New(columnName As String, columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this. GetTableSchema does nothing once the schema is
        ''' initialized, so repeated calls only cost the flag check.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Builds the schema on first access. This lets shared members such as CreateQuery and the
        ''' column accessors work before any instance has been constructed.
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
        ''' Adds the columns in a fixed order: PK, FK_HabilitacoesProfij, FK_AnoEscolar,
        ''' SocioCultural, Cientifica, Pratica, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy. The
        ''' column accessor properties below read Schema.Columns by these positions, so adding or
        ''' reordering a column here changes what they return.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As New TableSchema.Table("C_MediaAnoComponenteProfij", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns

                Dim colvarPkMediaAnoComponenteProfij As New TableSchema.TableColumn(schemaTable)
                ' This is the identity key: AutoIncrement True means the database assigns its
                ' value on insert. It is the only column declared non-nullable.
                colvarPkMediaAnoComponenteProfij.ColumnName = "PK_MediaAnoComponenteProfij"
                colvarPkMediaAnoComponenteProfij.DataType = DbType.Int32
                colvarPkMediaAnoComponenteProfij.MaxLength = 0
                colvarPkMediaAnoComponenteProfij.AutoIncrement = True
                colvarPkMediaAnoComponenteProfij.IsNullable = False
                colvarPkMediaAnoComponenteProfij.IsPrimaryKey = True
                colvarPkMediaAnoComponenteProfij.IsForeignKey = False
                colvarPkMediaAnoComponenteProfij.IsReadOnly = False
                schemaTable.Columns.Add(colvarPkMediaAnoComponenteProfij)

                Dim colvarFkHabilitacoesProfij As New TableSchema.TableColumn(schemaTable)
                ' Both FK_ columns are nullable Int32 and are not flagged as foreign keys in this
                ' schema. Their properties map null to 0.
                colvarFkHabilitacoesProfij.ColumnName = "FK_HabilitacoesProfij"
                colvarFkHabilitacoesProfij.DataType = DbType.Int32
                colvarFkHabilitacoesProfij.MaxLength = 0
                colvarFkHabilitacoesProfij.AutoIncrement = False
                colvarFkHabilitacoesProfij.IsNullable = True
                colvarFkHabilitacoesProfij.IsPrimaryKey = False
                colvarFkHabilitacoesProfij.IsForeignKey = False
                colvarFkHabilitacoesProfij.IsReadOnly = False
                schemaTable.Columns.Add(colvarFkHabilitacoesProfij)

                Dim colvarFkAnoEscolar As New TableSchema.TableColumn(schemaTable)
                colvarFkAnoEscolar.ColumnName = "FK_AnoEscolar"
                colvarFkAnoEscolar.DataType = DbType.Int32
                colvarFkAnoEscolar.MaxLength = 0
                colvarFkAnoEscolar.AutoIncrement = False
                colvarFkAnoEscolar.IsNullable = True
                colvarFkAnoEscolar.IsPrimaryKey = False
                colvarFkAnoEscolar.IsForeignKey = False
                colvarFkAnoEscolar.IsReadOnly = False
                schemaTable.Columns.Add(colvarFkAnoEscolar)

                Dim colvarSocioCultural As New TableSchema.TableColumn(schemaTable)
                colvarSocioCultural.ColumnName = "SocioCultural"
                ' SocioCultural, Cientifica and Pratica are nullable Double columns. Their getters
                ' report null as 0.
                colvarSocioCultural.DataType = DbType.Double
                colvarSocioCultural.MaxLength = 0
                colvarSocioCultural.AutoIncrement = False
                colvarSocioCultural.IsNullable = True
                colvarSocioCultural.IsPrimaryKey = False
                colvarSocioCultural.IsForeignKey = False
                colvarSocioCultural.IsReadOnly = False
                schemaTable.Columns.Add(colvarSocioCultural)

                Dim colvarCientifica As New TableSchema.TableColumn(schemaTable)
                colvarCientifica.ColumnName = "Cientifica"
                colvarCientifica.DataType = DbType.Double
                colvarCientifica.MaxLength = 0
                colvarCientifica.AutoIncrement = False
                colvarCientifica.IsNullable = True
                colvarCientifica.IsPrimaryKey = False
                colvarCientifica.IsForeignKey = False
                colvarCientifica.IsReadOnly = False
                schemaTable.Columns.Add(colvarCientifica)

                Dim colvarPratica As New TableSchema.TableColumn(schemaTable)
                colvarPratica.ColumnName = "Pratica"
                colvarPratica.DataType = DbType.Double
                colvarPratica.MaxLength = 0
                colvarPratica.AutoIncrement = False
                colvarPratica.IsNullable = True
                colvarPratica.IsPrimaryKey = False
                colvarPratica.IsForeignKey = False
                colvarPratica.IsReadOnly = False
                schemaTable.Columns.Add(colvarPratica)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                ' CreatedBy and ModifiedBy are AnsiString columns limited to 50 characters.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedBy)

                ' BaseSchema is assigned before the provider registration. The Schema property
                ' tests BaseSchema to decide whether setup is still needed. The table is then
                ' registered with the provider under its name so that queries built through that
                ' provider can find it.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_MediaAnoComponenteProfij", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Returns a SubSonic Query over this table. Reading Schema first ensures the schema exists
        ''' even if no record has been created.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        ''' <summary>
        ''' The primary key, read as a plain Integer. The shared Update method sets it to choose
        ''' which existing row to write.
        ''' </summary>
        <XmlAttribute("Pk_MediaAnoComponenteProfij")> _
        Public Property [Pk_MediaAnoComponenteProfij] As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_MediaAnoComponenteProfij)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_MediaAnoComponenteProfij, value)
            End Set
        End Property

        ''' <summary>
        ''' The getter maps a database null to 0, so 0 alone cannot tell a null from a stored zero;
        ''' use Fk_HabilitacoesProfijHasValue for that. The setter always stores a non-null value.
        ''' </summary>
        <XmlAttribute("Fk_HabilitacoesProfij")> _
        Public Property [Fk_HabilitacoesProfij] As Integer
            Get
                Dim itm = GetColumnValue(Of Integer?)(Columns.Fk_HabilitacoesProfij)
                If itm Is Nothing Then
                    Return 0
                Else
                    Return itm.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_HabilitacoesProfij, value)
            End Set
        End Property

        ''' <summary>
        ''' The getter reports whether the column is non-null. Setting False clears the column to
        ''' null. Setting True stores 0 only when the column is null and otherwise keeps the current
        ''' value. Example: with the column null, True stores 0; with 7 stored, True leaves 7.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [Fk_HabilitacoesProfijHasValue] As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_HabilitacoesProfij).HasValue Then
                    Return True
                Else

                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim itm = GetColumnValue(Of Integer?)(Columns.Fk_HabilitacoesProfij)

                If Not value Then

                    SetColumnValue(Columns.Fk_HabilitacoesProfij, Nothing)
                Else
                    If value And itm Is Nothing Then
                        SetColumnValue(Columns.Fk_HabilitacoesProfij, 0)
                    End If

                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null-to-0 mapping as Fk_HabilitacoesProfij.
        ''' </summary>
        <XmlAttribute("Fk_AnoEscolar")> _
        Public Property [Fk_AnoEscolar] As Integer
            Get
                Dim itm = GetColumnValue(Of Integer?)(Columns.Fk_AnoEscolar)
                If itm Is Nothing Then
                    Return 0
                Else
                    Return itm.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_AnoEscolar, value)
            End Set
        End Property

        ''' <summary>
        ''' Same clear-or-default rules as Fk_HabilitacoesProfijHasValue, with 0 as the default.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [Fk_AnoEscolarHasValue] As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_AnoEscolar).HasValue Then
                    Return True
                Else

                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim itm = GetColumnValue(Of Integer?)(Columns.Fk_AnoEscolar)

                If Not value Then

                    SetColumnValue(Columns.Fk_AnoEscolar, Nothing)
                Else
                    If value And itm Is Nothing Then
                        SetColumnValue(Columns.Fk_AnoEscolar, 0)
                    End If

                End If
            End Set
        End Property

        ''' <summary>
        ''' Returns 0.0 when the column is null. Use SocioCulturalHasValue to tell a null from a
        ''' stored zero.
        ''' </summary>
        <XmlAttribute("SocioCultural")> _
        Public Property [SocioCultural] As Double
            Get
                Dim itm = GetColumnValue(Of Double?)(Columns.SocioCultural)
                If itm Is Nothing Then
                    Return 0
                Else
                    Return itm.Value
                End If
            End Get
            Set(value As Double)
                SetColumnValue(Columns.SocioCultural, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting False clears the column to null. Setting True stores 0 only if it is null, so a
        ''' value such as 12.5 is kept.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [SocioCulturalHasValue] As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.SocioCultural).HasValue Then
                    Return True
                Else

                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim itm = GetColumnValue(Of Double?)(Columns.SocioCultural)

                If Not value Then

                    SetColumnValue(Columns.SocioCultural, Nothing)
                Else
                    If value And itm Is Nothing Then
                        SetColumnValue(Columns.SocioCultural, 0)
                    End If

                End If
            End Set
        End Property

        ''' <summary>
        ''' Returns 0.0 for null, like SocioCultural. The setter always stores a non-null value.
        ''' </summary>
        <XmlAttribute("Cientifica")> _
        Public Property [Cientifica] As Double
            Get
                Dim itm = GetColumnValue(Of Double?)(Columns.Cientifica)
                If itm Is Nothing Then
                    Return 0
                Else
                    Return itm.Value
                End If
            End Get
            Set(value As Double)
                SetColumnValue(Columns.Cientifica, value)
            End Set
        End Property

        ''' <summary>
        ''' Same clear-or-default rules as SocioCulturalHasValue.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [CientificaHasValue] As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Cientifica).HasValue Then
                    Return True
                Else

                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim itm = GetColumnValue(Of Double?)(Columns.Cientifica)

                If Not value Then

                    SetColumnValue(Columns.Cientifica, Nothing)
                Else
                    If value And itm Is Nothing Then
                        SetColumnValue(Columns.Cientifica, 0)
                    End If

                End If
            End Set
        End Property

        ''' <summary>
        ''' Returns 0.0 for null. Use PraticaHasValue to tell a null from a stored zero.
        ''' </summary>
        <XmlAttribute("Pratica")> _
        Public Property [Pratica] As Double
            Get
                Dim itm = GetColumnValue(Of Double?)(Columns.Pratica)
                If itm Is Nothing Then
                    Return 0
                Else
                    Return itm.Value
                End If
            End Get
            Set(value As Double)
                SetColumnValue(Columns.Pratica, value)
            End Set
        End Property

        ''' <summary>
        ''' Same clear-or-default rules as SocioCulturalHasValue.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PraticaHasValue] As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Pratica).HasValue Then
                    Return True
                Else

                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim itm = GetColumnValue(Of Double?)(Columns.Pratica)

                If Not value Then

                    SetColumnValue(Columns.Pratica, Nothing)
                Else
                    If value And itm Is Nothing Then
                        SetColumnValue(Columns.Pratica, 0)
                    End If

                End If
            End Set
        End Property

        ''' <summary>
        ''' A null column reads as 1 January 1900, so that date can mean either a stored value or a
        ''' null. Use CreatedOnHasValue to be sure.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property [CreatedOn] As DateTime
            Get
                Dim itm = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If itm Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return itm.Value
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores 1 January 1900, the same date the getter already
        ''' reports for null. The getter's result stays the same, but the column becomes non-null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [CreatedOnHasValue] As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
                    Return True
                Else

                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim itm = GetColumnValue(Of DateTime?)(Columns.CreatedOn)

                If Not value Then

                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else
                    If value And itm Is Nothing Then
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                    End If

                End If
            End Set
        End Property

        ''' <summary>
        ''' Strings are passed through without mapping, so a null column reads as Nothing.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property [CreatedBy] As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Same 1 January 1900 mapping for null as CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property [ModifiedOn] As DateTime
            Get
                Dim itm = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If itm Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return itm.Value
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Same rules as CreatedOnHasValue: False clears the column, and True stores 1 January 1900
        ''' only when it is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [ModifiedOnHasValue] As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
                    Return True
                Else

                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim itm = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)

                If Not value Then

                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else
                    If value And itm Is Nothing Then
                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                    End If

                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property [ModifiedBy] As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region

#Region "Shared Insert and Update Methods"

        ''' <summary>
        ''' Inserts a new row. Every value goes through the typed setters, so each nullable column
        ''' is saved with a non-null value and this method cannot insert a null. The primary key is
        ''' not set; the identity column supplies it.
        ''' </summary>
        Public Shared Sub Insert(varFk_HabilitacoesProfij As Integer, varFk_AnoEscolar As Integer, varSocioCultural As Double, varCientifica As Double, varPratica As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            Dim item As New MediaAnoComponenteProfij()

            item.Fk_HabilitacoesProfij = varFk_HabilitacoesProfij

            item.Fk_AnoEscolar = varFk_AnoEscolar

            item.SocioCultural = varSocioCultural

            item.Cientifica = varCientifica

            item.Pratica = varPratica

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Inside an ASP.NET request the save is recorded under the request user's name.
            ' Otherwise it uses the name of the current thread principal.
            If HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)

            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)

            End If

        End Sub

        ''' <summary>
        ''' Writes the row with the given primary key without loading it first. Every column,
        ''' CreatedOn and CreatedBy included, takes its value from the arguments, so callers must
        ''' pass the current values of any fields they mean to keep.
        ''' </summary>
        Public Shared Sub Update(varPk_MediaAnoComponenteProfij As Integer, varFk_HabilitacoesProfij As Integer, varFk_AnoEscolar As Integer, varSocioCultural As Double, varCientifica As Double, varPratica As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            Dim item As New MediaAnoComponenteProfij()

            item.Pk_MediaAnoComponenteProfij = varPk_MediaAnoComponenteProfij

            item.Fk_HabilitacoesProfij = varFk_HabilitacoesProfij

            item.Fk_AnoEscolar = varFk_AnoEscolar

            item.SocioCultural = varSocioCultural

            item.Cientifica = varCientifica

            item.Pratica = varPratica

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The constructor marked this new object as new. Clearing IsNew makes Save update the
            ' existing row instead of inserting another one.
            item.IsNew = False
            If HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)

            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)

            End If
        End Sub

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Returns the column at position 0 of the schema. Each of these accessors relies on the
        ''' order in which GetTableSchema adds the columns.
        ''' </summary>
        Public Shared ReadOnly Property Pk_MediaAnoComponenteProfijColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_HabilitacoesProfijColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AnoEscolarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property SocioCulturalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CientificaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property PraticaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Position 9 is the last column that GetTableSchema adds.
                Return Schema.Columns(9)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Column name strings used by the property getters and setters. They repeat the schema
        ''' names exactly as written, with the uppercase PK_ and FK_ prefixes, while the property
        ''' names use Pk_ and Fk_.
        ''' </summary>
        Public Structure Columns

            Public Shared Pk_MediaAnoComponenteProfij As String = "PK_MediaAnoComponenteProfij"
            Public Shared Fk_HabilitacoesProfij As String = "FK_HabilitacoesProfij"
            Public Shared Fk_AnoEscolar As String = "FK_AnoEscolar"
            Public Shared SocioCultural As String = "SocioCultural"
            Public Shared Cientifica As String = "Cientifica"
            Public Shared Pratica As String = "Pratica"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, and Shared
            ''' fields do not count. This field satisfies that rule.
            ''' </summary>
            Dim x As Integer
        End Structure

#End Region
    End Class

End Namespace
