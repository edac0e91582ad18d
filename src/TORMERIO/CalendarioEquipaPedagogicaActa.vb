' Maps each P_CalendarioEquipaPedagogicaActas row onto a record object, and groups such records in
' a typed list that can be narrowed in memory. The record class builds its ten-column schema once
' and registers it with the SubSonicProviderIdentificacao provider. It exposes each column as a
' typed property through the base class's GetColumnValue and SetColumnValue. Nullable integer and
' date columns read as 0 or 1 January 1900 when NULL, and each has a matching HasValue property.
' The shared Insert and Update methods fill a record from arguments and save it under the current
' user's name. The collection's Filter checks the loaded items against the list's where conditions
' and drops those that fail an Equals test.
Imports System
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Common
Imports System.Linq
Imports System.Linq.Expressions
Imports System.Xml.Serialization
Imports SubSonic
Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' Strongly-typed collection for the CalendarioEquipaPedagogicaActa class.
    ''' </summary>
    <Serializable()> _
    Public Class CalendarioEquipaPedagogicaActaCollection
        Inherits ActiveList(Of CalendarioEquipaPedagogicaActa, CalendarioEquipaPedagogicaActaCollection)
        ''' <summary>
        ''' Starts empty; items are added through the ActiveList base.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Narrows the list in place using the where conditions the base list keeps in wheres, and
        ''' returns the same instance, so the caller's original reference also loses the removed
        ''' items. Only Equals conditions can remove an item; a condition with any other comparison
        ''' keeps it. With no conditions nothing is removed.
        ''' </summary>
        Public Function Filter() As CalendarioEquipaPedagogicaActaCollection
            ' Walks from the end so that removing item i never shifts an index still to be
            ' visited; a forward walk would skip the item after each removal.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As CalendarioEquipaPedagogicaActa = Me(i)
                ' The conditions are tested in turn and the first failure removes the item, so an
                ' item survives only if it passes every Equals condition.
                For Each wh As Where In wheres
                    ' Despite its name, match becomes True when the item fails the condition, and
                    ' that triggers its removal.
                    Dim match As Boolean = False

                    ' The lookup is by property name and ignores case, so wh.ColumnName must
                    ' match a property name apart from case, as in "Fk_Sala". The Columns value
                    ' "FK_Sala" differs only in case and also matches.
                    Dim propInfo As Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    ' If wh.ColumnName names no public instance property, GetProperty returns
                    ' Nothing and the CanRead read throws.
                    If propInfo.CanRead Then
                        ' Values come from the typed properties, so a NULL Fk_Sala reads as 0 and
                        ' a NULL CreatedOn reads as 1 January 1900. As a result, a condition of
                        ' Fk_Sala equal to 0 keeps rows whose FK_Sala is NULL.
                        Dim value As Object = propInfo.GetValue(item, Nothing)
                        Select Case wh.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares the boxed value with the parameter
                                ' including its type, so an Integer 3 equals neither a Long 3 nor
                                ' the string "3", and such a condition removes every item.
                                ' Example: Fk_Sala values 3, 5, 3 with the condition Fk_Sala
                                ' Equals Integer 3 remove only the 5.
                                If Not Object.Equals(value, wh.ParameterValue) Then
                                    match = True
                                End If

                        End Select
                    End If
                    If match Then
                        ' Because i counts down, the next pass reads index i - 1, which this
                        ' removal does not move.
                        Me.Remove(item)
                        ' Leaves the conditions loop once the item is gone, so it is not tested or
                        ' removed a second time.
                        Exit For
                    End If

                Next
            Next
            Return Me
        End Function

    End Class

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the P_CalendarioEquipaPedagogicaActas table.
    ''' </summary>
    <Serializable()> _
    Public Class CalendarioEquipaPedagogicaActa
        Inherits ActiveRecord(Of CalendarioEquipaPedagogicaActa)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds an unsaved record in three steps: the schema, then SetDefaults, then MarkNew, so
        ''' that the first Save inserts.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' True applies ForceDefaults in place of SetDefaults, and False runs neither; the record
        ''' is marked new either way.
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
        ''' The schema and defaults are set before LoadByKey reads the row whose
        ''' PK_CalendarioEquipaPedagogicaActas equals keyID.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName is a database column name, such as one of the Columns strings, and
        ''' columnValue is the value LoadByParam looks for.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Constructors and Schema both reach GetTableSchema through this one shared path.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Builds the schema on first read, even if no instance exists yet.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()

            ' Only the first call builds and registers the schema; every later call finds it
            ' initialized and returns.
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim newSchema As TableSchema.Table = New TableSchema.Table("P_CalendarioEquipaPedagogicaActas", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                newSchema.Columns = New TableSchema.TableColumnCollection()
                newSchema.SchemaName = "dbo"
                'columns
                Dim colvarPkCalendarioEquipaPedagogicaActas As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                colvarPkCalendarioEquipaPedagogicaActas.ColumnName = "PK_CalendarioEquipaPedagogicaActas"
                colvarPkCalendarioEquipaPedagogicaActas.DataType = DbType.Int32
                colvarPkCalendarioEquipaPedagogicaActas.MaxLength = 0
                ' The key is AutoIncrement, so inserts leave it to the database.
                colvarPkCalendarioEquipaPedagogicaActas.AutoIncrement = True
                colvarPkCalendarioEquipaPedagogicaActas.IsNullable = False
                colvarPkCalendarioEquipaPedagogicaActas.IsPrimaryKey = True
                colvarPkCalendarioEquipaPedagogicaActas.IsForeignKey = False
                colvarPkCalendarioEquipaPedagogicaActas.IsReadOnly = False
                ' The Add order fixes the column indexes 0 to 9 that the Table Struct properties
                ' return, so inserting or reordering an Add here shifts them.
                newSchema.Columns.Add(colvarPkCalendarioEquipaPedagogicaActas)

                Dim colvarFkSala As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                colvarFkSala.ColumnName = "FK_Sala"
                colvarFkSala.DataType = DbType.Int32
                colvarFkSala.MaxLength = 0
                colvarFkSala.AutoIncrement = False
                colvarFkSala.IsNullable = True
                colvarFkSala.IsPrimaryKey = False
                colvarFkSala.IsForeignKey = False
                colvarFkSala.IsReadOnly = False
                newSchema.Columns.Add(colvarFkSala)

                Dim colvarFkEquipaPedagogicaActa As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                colvarFkEquipaPedagogicaActa.ColumnName = "FK_EquipaPedagogicaActa"
                colvarFkEquipaPedagogicaActa.DataType = DbType.Int32
                colvarFkEquipaPedagogicaActa.MaxLength = 0
                colvarFkEquipaPedagogicaActa.AutoIncrement = False
                colvarFkEquipaPedagogicaActa.IsNullable = True
                colvarFkEquipaPedagogicaActa.IsPrimaryKey = False
                colvarFkEquipaPedagogicaActa.IsForeignKey = False
                colvarFkEquipaPedagogicaActa.IsReadOnly = False
                newSchema.Columns.Add(colvarFkEquipaPedagogicaActa)

                Dim colvarFkCalendarioReunioesProfissional As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                colvarFkCalendarioReunioesProfissional.ColumnName = "FK_CalendarioReunioesProfissional"
                colvarFkCalendarioReunioesProfissional.DataType = DbType.Int32
                colvarFkCalendarioReunioesProfissional.MaxLength = 0
                colvarFkCalendarioReunioesProfissional.AutoIncrement = False
                colvarFkCalendarioReunioesProfissional.IsNullable = True
                colvarFkCalendarioReunioesProfissional.IsPrimaryKey = False
                colvarFkCalendarioReunioesProfissional.IsForeignKey = False
                colvarFkCalendarioReunioesProfissional.IsReadOnly = False
                newSchema.Columns.Add(colvarFkCalendarioReunioesProfissional)

                Dim colvarAnexo As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                colvarAnexo.ColumnName = "Anexo"
                colvarAnexo.DataType = DbType.Binary
                ' 2147483647 is Integer.MaxValue, so no smaller length limit is declared for the
                ' attachment bytes.
                colvarAnexo.MaxLength = 2147483647
                colvarAnexo.AutoIncrement = False
                colvarAnexo.IsNullable = True
                colvarAnexo.IsPrimaryKey = False
                colvarAnexo.IsForeignKey = False
                colvarAnexo.IsReadOnly = False
                newSchema.Columns.Add(colvarAnexo)

                Dim colvarNomeFicheiroAnexo As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                colvarNomeFicheiroAnexo.ColumnName = "NomeFicheiroAnexo"
                colvarNomeFicheiroAnexo.DataType = DbType.AnsiString
                colvarNomeFicheiroAnexo.MaxLength = 255
                colvarNomeFicheiroAnexo.AutoIncrement = False
                colvarNomeFicheiroAnexo.IsNullable = True
                colvarNomeFicheiroAnexo.IsPrimaryKey = False
                colvarNomeFicheiroAnexo.IsForeignKey = False
                colvarNomeFicheiroAnexo.IsReadOnly = False
                newSchema.Columns.Add(colvarNomeFicheiroAnexo)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                newSchema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                newSchema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                newSchema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                newSchema.Columns.Add(colvarModifiedBy)


                ' Stored as BaseSchema, which is the value Schema returns.
                BaseSchema = newSchema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("P_CalendarioEquipaPedagogicaActas", newSchema)
            End If
        End Sub

        ''' <summary>
        ''' Each call returns a new query over this table's schema.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        <XmlAttribute("Pk_CalendarioEquipaPedagogicaActas")> _
        Public Property Pk_CalendarioEquipaPedagogicaActas() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_CalendarioEquipaPedagogicaActas)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_CalendarioEquipaPedagogicaActas, value)
            End Set
        End Property

        <XmlAttribute("Fk_Sala")> _
        Public Property Fk_Sala() As Integer
            Get
                ' A NULL FK_Sala reads as 0, so it cannot be told apart from a stored 0;
                ' Fk_SalaHasValue makes that distinction.
                Dim tempval As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Sala)
                If (Not tempval.HasValue) Then
                    Return 0
                Else
                    Return tempval.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Any Integer written here, 0 included, is stored as a value; only Fk_SalaHasValue
                ' = False writes NULL.
                SetColumnValue(Columns.Fk_Sala, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_SalaHasValue() As Boolean
            Get
                ' This reads the raw nullable value, so it is the only property that tells a NULL
                ' FK_Sala from a stored 0.
                If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Sala).HasValue) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False writes NULL, and True writes 0 only when the column is NULL; otherwise the
                ' stored number is kept. Example: FK_Sala is NULL and this is set to True, so the
                ' column becomes 0, Fk_Sala returns 0 and Fk_SalaHasValue returns True.
                Dim tempval As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Sala)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_Sala, Nothing)
                ElseIf (value And (Not tempval.HasValue)) Then
                    'if the value is true and the existing value in the database is false or DNE
                    ' then set it to some default value. (False.ToString, for example)
                    SetColumnValue(Columns.Fk_Sala, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_EquipaPedagogicaActa")> _
        Public Property Fk_EquipaPedagogicaActa() As Integer
            Get
                ' Reads NULL as 0 in the same way as Fk_Sala; Fk_EquipaPedagogicaActaHasValue
                ' tells the two apart.
                Dim tempval As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EquipaPedagogicaActa)
                If (Not tempval.HasValue) Then
                    Return 0
                Else
                    Return tempval.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_EquipaPedagogicaActa, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_EquipaPedagogicaActaHasValue() As Boolean
            Get
                If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EquipaPedagogicaActa).HasValue) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim tempval As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EquipaPedagogicaActa)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_EquipaPedagogicaActa, Nothing)
                ElseIf (value And (Not tempval.HasValue)) Then
                    'if the value is true and the existing value in the database is false or DNE
                    ' then set it to some default value. (False.ToString, for example)
                    SetColumnValue(Columns.Fk_EquipaPedagogicaActa, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_CalendarioReunioesProfissional")> _
        Public Property Fk_CalendarioReunioesProfissional() As Integer
            Get
                ' Reads NULL as 0 in the same way as Fk_Sala;
                ' Fk_CalendarioReunioesProfissionalHasValue tells the two apart.
                Dim tempval As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_CalendarioReunioesProfissional)
                If (Not tempval.HasValue) Then
                    Return 0
                Else
                    Return tempval.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_CalendarioReunioesProfissional, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_CalendarioReunioesProfissionalHasValue() As Boolean
            Get
                If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_CalendarioReunioesProfissional).HasValue) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim tempval As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_CalendarioReunioesProfissional)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_CalendarioReunioesProfissional, Nothing)
                ElseIf (value And (Not tempval.HasValue)) Then
                    'if the value is true and the existing value in the database is false or DNE
                    ' then set it to some default value. (False.ToString, for example)
                    SetColumnValue(Columns.Fk_CalendarioReunioesProfissional, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' With XmlAttribute on a Byte array, XmlSerializer writes the attachment as base64 text
        ''' inside an attribute.
        ''' </summary>
        <XmlAttribute("Anexo")> _
        Public Property Anexo() As Byte()
            Get
                Return GetColumnValue(Of Byte())(Columns.Anexo)
            End Get
            Set(ByVal value As Byte())
                SetColumnValue(Columns.Anexo, value)
            End Set
        End Property

        <XmlAttribute("NomeFicheiroAnexo")> _
        Public Property NomeFicheiroAnexo() As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeFicheiroAnexo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NomeFicheiroAnexo, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A NULL CreatedOn reads as 1 January 1900, so that date cannot be told apart from
                ' NULL without CreatedOnHasValue.
                Dim tempval As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If (Not tempval.HasValue) Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return tempval.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If (GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False writes NULL, and True on a NULL column writes 1 January 1900, the same
                ' date the getter returns for NULL, so CreatedOn reads the same before and after.
                Dim tempval As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If (Not value) Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf (value And (Not tempval.HasValue)) Then
                    'if the value is true and the existing value in the database is false or DNE
                    ' then set it to some default value. (False.ToString, for example)
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' A NULL ModifiedOn reads as 1 January 1900 in the same way, and
                ' ModifiedOnHasValue tells the two apart.
                Dim tempval As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If (Not tempval.HasValue) Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return tempval.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If (GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False writes NULL, and True on a NULL column writes 1 January 1900; True on a
                ' column that already holds a date keeps that date.
                Dim tempval As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If (Not value) Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf (value And (Not tempval.HasValue)) Then
                    'if the value is true and the existing value in the database is false or DNE
                    ' then set it to some default value. (False.ToString, for example)
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region

#Region "Inline Update Methods"
        ''' <summary>
        ''' Every argument is written, so the three foreign keys and both dates are stored as values
        ''' and never as NULL; passing 0 stores 0. The key is left for the database to assign.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Sala As Integer, ByVal varFk_EquipaPedagogicaActa As Integer, ByVal varFk_CalendarioReunioesProfissional As Integer, ByVal varAnexo As Byte(), ByVal varNomeFicheiroAnexo As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New CalendarioEquipaPedagogicaActa()
            item.Fk_Sala = varFk_Sala
            item.Fk_EquipaPedagogicaActa = varFk_EquipaPedagogicaActa
            item.Fk_CalendarioReunioesProfissional = varFk_CalendarioReunioesProfissional
            item.Anexo = varAnexo
            item.NomeFicheiroAnexo = varNomeFicheiroAnexo
            ' The audit columns are filled from the arguments, while Save receives the user name
            ' separately.
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' Outside an ASP.NET request HttpContext.Current is Nothing, so the thread's current
            ' principal names the user.
            If (System.Web.HttpContext.Current IsNot Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' The record is built from the arguments rather than loaded, so every column is
        ''' overwritten, including Anexo and the Created values. Passing Nothing for varAnexo writes
        ''' Nothing to that column.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_CalendarioEquipaPedagogicaActas As Integer, ByVal varFk_Sala As Integer, ByVal varFk_EquipaPedagogicaActa As Integer, ByVal varFk_CalendarioReunioesProfissional As Integer, ByVal varAnexo As Byte(), ByVal varNomeFicheiroAnexo As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New CalendarioEquipaPedagogicaActa()
            item.Pk_CalendarioEquipaPedagogicaActas = varPk_CalendarioEquipaPedagogicaActas
            item.Fk_Sala = varFk_Sala
            item.Fk_EquipaPedagogicaActa = varFk_EquipaPedagogicaActa
            item.Fk_CalendarioReunioesProfissional = varFk_CalendarioReunioesProfissional
            item.Anexo = varAnexo
            item.NomeFicheiroAnexo = varNomeFicheiroAnexo
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            ' Without this line the record stays new from the constructor, and Save would insert a
            ' row instead of updating the one keyed by varPk_CalendarioEquipaPedagogicaActas.
            item.IsNew = False

            If (System.Web.HttpContext.Current IsNot Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Table Struct"
        Public Shared ReadOnly Property Pk_CalendarioEquipaPedagogicaActasColumn() As TableSchema.TableColumn
            Get
                ' The lookup is by index, so it depends on the Add order in GetTableSchema, as do
                ' the other nine column properties.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_SalaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EquipaPedagogicaActaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_CalendarioReunioesProfissionalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property AnexoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property NomeFicheiroAnexoColumn() As TableSchema.TableColumn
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
                Return Schema.Columns(9)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, and this field
            ''' provides it; the Shared strings are the database column names the properties pass to
            ''' GetColumnValue and SetColumnValue.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_CalendarioEquipaPedagogicaActas As String = "PK_CalendarioEquipaPedagogicaActas"
            Public Shared Fk_Sala As String = "FK_Sala"
            Public Shared Fk_EquipaPedagogicaActa As String = "FK_EquipaPedagogicaActa"
            Public Shared Fk_CalendarioReunioesProfissional As String = "FK_CalendarioReunioesProfissional"
            Public Shared Anexo As String = "Anexo"
            Public Shared NomeFicheiroAnexo As String = "NomeFicheiroAnexo"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region
    End Class

End Namespace
