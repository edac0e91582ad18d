' Maps rows of the dbo table D_AnoLectivoGrelha to SubSonic ActiveRecord objects, and gives a list
' type that can drop loaded rows in memory. The table schema is built once, on demand, and
' registered with the provider named SubSonicProviderIdentificacao. Every constructor, the Schema
' property and CreateQuery go through SetSQLProps first, so the schema exists before any column is
' read or written. Typed properties read and write values by the column names held in the Columns
' structure. Nullable int and bool columns appear as plain values, each with a companion HasValue
' property. The shared Insert and Update methods build a fresh record, fill every column and save
' it under the current web or thread user name.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' Controlls AnoLectivoGrelha Collection
    ''' </summary>
    <Serializable()>
    Public Class AnoLectivoGrelhaCollection
        Inherits ActiveList(Of AnoLectivoGrelha, AnoLectivoGrelhaCollection)
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Filters (hides) items out of the collection based on the filter
        ''' </summary>
        ''' <returns></returns>
        Public Function Filter() As AnoLectivoGrelhaCollection
            ' Walks from the end so that Remove only shifts items already checked; with three
            ' items, removing index 2 and then index 1 leaves index 0 still valid for the next
            ' pass.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim deleteItem As Boolean = False
                Dim item As AnoLectivoGrelha = Me(i)
                ' An item is kept only if it passes every condition in the inherited wheres list;
                ' the first failing condition removes it.
                For Each where As Where In wheres
                    ' Reset per condition, so a condition that is not readable or not handled
                    ' counts as a pass.
                    deleteItem = False
                    ' The lookup is by .NET property name and ignores case, so ColumnName has to
                    ' match a property of this class, not merely a column.
                    Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only Comparison.Equals is acted on; under any other comparison the item
                        ' is never removed.
                        Select Case where.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares the boxed values by type as well as
                                ' value, so a property value of Integer 5 does not equal a
                                ' parameter value of Long 5. Because the nullable getters return 0
                                ' for NULL, filtering on 0 also keeps rows whose column is NULL.
                                If Not Object.Equals(val, where.ParameterValue) Then
                                    deleteItem = True
                                End If
                                Exit Select
                        End Select
                    End If
                    ' Once an item is removed, its remaining conditions are skipped, since the
                    ' item is already gone.
                    If deleteItem Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns the same instance, now shortened, so calls can be chained.
            Return Me
        End Function

    End Class
    ''' <summary>
    ''' ActiveRecord class which wraps the D_AnoLectivoGrelha table.
    ''' </summary>
    <Serializable()>
    Public Class AnoLectivoGrelha
        Inherits ActiveRecord(Of AnoLectivoGrelha)
        ''' <summary>
        ''' A new unsaved record with the defaults from SetDefaults applied.
        ''' </summary>
        Public Sub New()

            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
        ''' <summary>
        ''' Passing True loads defaults from the database via ForceDefaults; passing False applies
        ''' no defaults at all, unlike the parameterless constructor.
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
        ''' Loads an existing row by its primary key value.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row where the named column equals the value; use the database column names
        ''' from Columns.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Called at the start of every constructor and by Schema, so the shared schema is in place
        ''' before any column access.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema on first access if no instance has been constructed yet.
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
            ' Guarded so the column list is built and registered only once per type.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("D_AnoLectivoGrelha", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
                Dim colvarPkAnoLectivoGrelha As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkAnoLectivoGrelha.ColumnName = "PK_AnoLectivoGrelha"
                colvarPkAnoLectivoGrelha.DataType = DbType.Int32
                colvarPkAnoLectivoGrelha.MaxLength = 0
                ' Marked auto-increment, so the key comes from the database on insert; Insert
                ' never sets it.
                colvarPkAnoLectivoGrelha.AutoIncrement = True
                colvarPkAnoLectivoGrelha.IsNullable = False
                colvarPkAnoLectivoGrelha.IsPrimaryKey = True
                colvarPkAnoLectivoGrelha.IsForeignKey = False
                colvarPkAnoLectivoGrelha.IsReadOnly = False

                ' The order in which columns are added fixes the indexes used by the Schema
                ' Accessor properties, e.g. AnoLectivo is index 1; reordering these blocks changes
                ' what those accessors return.
                schema.Columns.Add(colvarPkAnoLectivoGrelha)

                Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoLectivo.ColumnName = "AnoLectivo"
                colvarAnoLectivo.DataType = DbType.Int32
                colvarAnoLectivo.MaxLength = 0
                colvarAnoLectivo.AutoIncrement = False
                colvarAnoLectivo.IsNullable = True
                colvarAnoLectivo.IsPrimaryKey = False
                colvarAnoLectivo.IsForeignKey = False
                colvarAnoLectivo.IsReadOnly = False

                schema.Columns.Add(colvarAnoLectivo)

                Dim colvarTempo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTempo.ColumnName = "Tempo"
                colvarTempo.DataType = DbType.Int32
                colvarTempo.MaxLength = 0
                colvarTempo.AutoIncrement = False
                colvarTempo.IsNullable = True
                colvarTempo.IsPrimaryKey = False
                colvarTempo.IsForeignKey = False
                colvarTempo.IsReadOnly = False

                schema.Columns.Add(colvarTempo)

                Dim colvarHoraInicio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarHoraInicio.ColumnName = "HoraInicio"
                colvarHoraInicio.DataType = DbType.AnsiString
                ' HoraInicio and HoraTermo are stored as ANSI text of up to 50 characters, not as
                ' time values.
                colvarHoraInicio.MaxLength = 50
                colvarHoraInicio.AutoIncrement = False
                colvarHoraInicio.IsNullable = True
                colvarHoraInicio.IsPrimaryKey = False
                colvarHoraInicio.IsForeignKey = False
                colvarHoraInicio.IsReadOnly = False

                schema.Columns.Add(colvarHoraInicio)

                Dim colvarHoraTermo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarHoraTermo.ColumnName = "HoraTermo"
                colvarHoraTermo.DataType = DbType.AnsiString
                colvarHoraTermo.MaxLength = 50
                colvarHoraTermo.AutoIncrement = False
                colvarHoraTermo.IsNullable = True
                colvarHoraTermo.IsPrimaryKey = False
                colvarHoraTermo.IsForeignKey = False
                colvarHoraTermo.IsReadOnly = False

                schema.Columns.Add(colvarHoraTermo)

                Dim colvarGrelha As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarGrelha.ColumnName = "Grelha"
                colvarGrelha.DataType = DbType.AnsiString
                colvarGrelha.MaxLength = 255
                colvarGrelha.AutoIncrement = False
                colvarGrelha.IsNullable = True
                colvarGrelha.IsPrimaryKey = False
                colvarGrelha.IsForeignKey = False
                colvarGrelha.IsReadOnly = False

                schema.Columns.Add(colvarGrelha)

                Dim colvarAutomatismoActivado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAutomatismoActivado.ColumnName = "AutomatismoActivado"
                colvarAutomatismoActivado.DataType = DbType.Boolean
                colvarAutomatismoActivado.MaxLength = 0
                colvarAutomatismoActivado.AutoIncrement = False
                colvarAutomatismoActivado.IsNullable = True
                colvarAutomatismoActivado.IsPrimaryKey = False
                colvarAutomatismoActivado.IsForeignKey = False
                colvarAutomatismoActivado.IsReadOnly = False

                schema.Columns.Add(colvarAutomatismoActivado)

                Dim colvarMinutosPorTempo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarMinutosPorTempo.ColumnName = "MinutosPorTempo"
                colvarMinutosPorTempo.DataType = DbType.Int32
                colvarMinutosPorTempo.MaxLength = 0
                colvarMinutosPorTempo.AutoIncrement = False
                colvarMinutosPorTempo.IsNullable = True
                colvarMinutosPorTempo.IsPrimaryKey = False
                colvarMinutosPorTempo.IsForeignKey = False
                colvarMinutosPorTempo.IsReadOnly = False

                schema.Columns.Add(colvarMinutosPorTempo)

                ' Sets the schema on the ActiveRecord base, which the Schema property returns.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_AnoLectivoGrelha", schema)
            End If
        End Sub

        ''' <summary>
        ''' Starts a SubSonic query against this table; touching Schema ensures it has been built.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#Region "Props"

        <XmlAttribute("Pk_AnoLectivoGrelha")>
        Public Property Pk_AnoLectivoGrelha() As Integer
            Get
                ' The key column is not nullable, so it is read directly as Integer.
                Return GetColumnValue(Of Integer)(Columns.Pk_AnoLectivoGrelha)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_AnoLectivoGrelha, value)
            End Set
        End Property

        <XmlAttribute("AnoLectivo")>
        Public Property AnoLectivo() As Integer
            Get
                ' A NULL column reads as 0, so 0 and NULL look the same here; use
                ' AnoLectivoHasValue to tell them apart.
                Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
                If Not prop.HasValue Then
                    Return 0
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLectivo, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property AnoLectivoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting False stores NULL; setting True stores 0 only when the column is
                ' currently NULL, so True on a column holding 2014 leaves 2014 unchanged.
                Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
                If Not value Then
                    SetColumnValue(Columns.AnoLectivo, Nothing)
                ElseIf value And Not prop.HasValue Then
                    SetColumnValue(Columns.AnoLectivo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Tempo")>
        Public Property Tempo() As Integer
            Get
                Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Tempo)
                If Not prop.HasValue Then
                    Return 0
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Tempo, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property TempoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Tempo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Same rule as AnoLectivoHasValue: False clears to NULL, True fills a NULL with 0
                ' and keeps any existing value.
                Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Tempo)
                If Not value Then
                    SetColumnValue(Columns.Tempo, Nothing)
                ElseIf value And Not prop.HasValue Then
                    SetColumnValue(Columns.Tempo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("HoraInicio")>
        Public Property HoraInicio() As String
            Get
                Return GetColumnValue(Of String)(Columns.HoraInicio)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.HoraInicio, value)
            End Set
        End Property

        <XmlAttribute("HoraTermo")>
        Public Property HoraTermo() As String
            Get
                Return GetColumnValue(Of String)(Columns.HoraTermo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.HoraTermo, value)
            End Set
        End Property

        <XmlAttribute("Grelha")>
        Public Property Grelha() As String
            Get
                Return GetColumnValue(Of String)(Columns.Grelha)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Grelha, value)
            End Set
        End Property

        <XmlAttribute("AutomatismoActivado")>
        Public Property AutomatismoActivado() As Boolean
            Get
                ' A NULL column reads as False; AutomatismoActivadoHasValue tells NULL apart from
                ' a stored False.
                Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AutomatismoActivado)
                If Not prop.HasValue Then
                    Return False
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.AutomatismoActivado, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property AutomatismoActivadoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.AutomatismoActivado).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False clears to NULL; True stores False only when the column is NULL.
                Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AutomatismoActivado)
                If Not value Then
                    SetColumnValue(Columns.AutomatismoActivado, Nothing)
                ElseIf value And Not prop.HasValue Then
                    SetColumnValue(Columns.AutomatismoActivado, False)
                End If
            End Set
        End Property

        <XmlAttribute("MinutosPorTempo")>
        Public Property MinutosPorTempo() As Integer
            Get
                ' A NULL column reads as 0; check MinutosPorTempoHasValue when 0 could be a real
                ' value.
                Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.MinutosPorTempo)
                If Not prop.HasValue Then
                    Return 0
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.MinutosPorTempo, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property MinutosPorTempoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.MinutosPorTempo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False clears to NULL; True fills a NULL with 0 and keeps any existing value.
                Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.MinutosPorTempo)
                If Not value Then
                    SetColumnValue(Columns.MinutosPorTempo, Nothing)
                ElseIf value And Not prop.HasValue Then
                    SetColumnValue(Columns.MinutosPorTempo, 0)
                End If
            End Set
        End Property

#End Region

        '''<summary>
        ''' Insert a record, can be used with the Object Query Builder
        ''' </summary>
        Public Shared Sub Insert(ByVal varAnoLectivo As Integer, ByVal varTempo As Integer, ByVal varHoraInicio As String, ByVal varHoraTermo As String, ByVal varGrelha As String, ByVal varAutomatismoActivado As Boolean, ByVal varMinutosPorTempo As Integer)
            ' The parameterless constructor marks the record new, so Save inserts a row.
            Dim item As New AnoLectivoGrelha()

            ' Every column is written from the arguments, so nullable columns get 0, False or the
            ' given string; this method cannot store NULL in the int or bool columns.
            item.AnoLectivo = varAnoLectivo
            item.Tempo = varTempo
            item.HoraInicio = varHoraInicio
            item.HoraTermo = varHoraTermo
            item.Grelha = varGrelha
            item.AutomatismoActivado = varAutomatismoActivado
            item.MinutosPorTempo = varMinutosPorTempo

            ' Outside a web request, the name comes from the thread principal instead of the HTTP
            ' user.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        '''<summary>
        ''' Updates a record, can be used with the Object Query Builder
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_AnoLectivoGrelha As Integer, ByVal varAnoLectivo As Integer, ByVal varTempo As Integer, ByVal varHoraInicio As String, ByVal varHoraTermo As String, ByVal varGrelha As String, ByVal varAutomatismoActivado As Boolean, ByVal varMinutosPorTempo As Integer)
            ' Builds a detached record instead of loading the row, so no read happens before the
            ' write.
            Dim item As New AnoLectivoGrelha()

            ' The key picks which row the save targets; all other columns are overwritten with the
            ' arguments.
            item.Pk_AnoLectivoGrelha = varPk_AnoLectivoGrelha
            item.AnoLectivo = varAnoLectivo
            item.Tempo = varTempo
            item.HoraInicio = varHoraInicio
            item.HoraTermo = varHoraTermo
            item.Grelha = varGrelha
            item.AutomatismoActivado = varAutomatismoActivado
            item.MinutosPorTempo = varMinutosPorTempo

            ' Clearing IsNew makes Save update the existing row instead of inserting one.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


#Region "Schema Accessor"

        Public Shared ReadOnly Property Pk_AnoLectivoGrelhaColumn() As TableSchema.TableColumn
            Get
                ' The index matches the order in which GetTableSchema adds the columns.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property TempoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property HoraTermoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property GrelhaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property AutomatismoActivadoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property MinutosPorTempoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

#End Region

        ''' <summary>
        ''' The column names as stored in the database, used by the properties and by LoadByParam
        ''' callers.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A VB Structure must declare at least one instance member; the shared names are the
            ''' real content.
            ''' </summary>
            Dim x As Integer

            ''' <summary>
            ''' The value is spelled PK_ like the database column, while the property is named Pk_;
            ''' lookups by column name need this spelling.
            ''' </summary>
            Public Shared Pk_AnoLectivoGrelha As String = "PK_AnoLectivoGrelha"

            Public Shared AnoLectivo As String = "AnoLectivo"

            Public Shared Tempo As String = "Tempo"

            Public Shared HoraInicio As String = "HoraInicio"

            Public Shared HoraTermo As String = "HoraTermo"

            Public Shared Grelha As String = "Grelha"

            Public Shared AutomatismoActivado As String = "AutomatismoActivado"

            Public Shared MinutosPorTempo As String = "MinutosPorTempo"

        End Structure

    End Class
End Namespace
