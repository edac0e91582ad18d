' Maps one row of the dbo.M_OfertaModular table to an object whose typed properties read and write
' named column values, using SubSonic's ActiveRecord base for loading and saving. The table schema
' is built once and shared: every constructor, the Schema property and CreateQuery call
' SetSQLProps first, so column metadata exists before any value is read or written. Nullable
' columns appear as value-type properties that turn null into 0 or 1900-01-01, with companion
' HasValue properties to test or clear the null. The shared Insert and Update methods build a
' fresh instance, copy every argument into it and save it under the current user's name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the M_OfertaModular table.
    ''' </summary>
    <Serializable()> _
    Public Class OfertaModular
        Inherits ActiveRecord(Of OfertaModular)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Starts a new unsaved record with the class defaults applied. The schema is set up first
        ''' because SetDefaults and MarkNew work on the table's columns.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' With useDatabaseDefaults True the column defaults come from the database through
        ''' ForceDefaults. With False no defaults are applied at all, not even SetDefaults, so every
        ''' column starts unset.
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
        ''' Sets defaults and then loads the row whose primary key equals keyID. Because defaults
        ''' come first, any column the load fills in overwrites them.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row matched by a single column/value pair. Pass column names from the Columns
        ''' structure so they match the schema, for example Columns.Fk_Turma rather than a literal.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Builds or reuses the shared table schema. It runs at the start of every constructor and
        ''' from the Schema getter, so no instance is ever used before its columns are defined.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Builds the shared schema lazily, so a caller that needs column metadata or a query
        ''' before creating any instance still gets a filled schema.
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
        ''' Defines the columns in a fixed order, sets BaseSchema and registers the schema with the
        ''' provider. The order of Columns.Add matters, because the typed column properties at the
        ''' end of the class read columns by index (0 for PK_OfertaModular through 8 for
        ''' MaximoFaltas).
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' The IsSchemaInitialized guard keeps repeated calls from rebuilding the schema or
            ' registering it with the provider a second time.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("M_OfertaModular", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkOfertaModular As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' This is the only primary key, and the database generates it. Insert leaves it
                ' unset, while Update must set it so the save targets an existing row.
                colvarPkOfertaModular.ColumnName = "PK_OfertaModular"
                colvarPkOfertaModular.DataType = DbType.Int32
                colvarPkOfertaModular.MaxLength = 0
                colvarPkOfertaModular.AutoIncrement = True
                colvarPkOfertaModular.IsNullable = False
                colvarPkOfertaModular.IsPrimaryKey = True
                colvarPkOfertaModular.IsForeignKey = False
                colvarPkOfertaModular.IsReadOnly = False
                schema.Columns.Add(colvarPkOfertaModular)

                Dim colvarFkTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkTurma.ColumnName = "FK_Turma"
                colvarFkTurma.DataType = DbType.Int32
                colvarFkTurma.MaxLength = 0
                colvarFkTurma.AutoIncrement = False
                ' Every column except the key is nullable. That is why the value-type properties
                ' below need HasValue companions to tell null apart from a stored 0.
                colvarFkTurma.IsNullable = True
                colvarFkTurma.IsPrimaryKey = False
                colvarFkTurma.IsForeignKey = False
                colvarFkTurma.IsReadOnly = False
                schema.Columns.Add(colvarFkTurma)

                Dim colvarFkMatrizModular As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkMatrizModular.ColumnName = "FK_MatrizModular"
                colvarFkMatrizModular.DataType = DbType.Int32
                colvarFkMatrizModular.MaxLength = 0
                colvarFkMatrizModular.AutoIncrement = False
                colvarFkMatrizModular.IsNullable = True
                colvarFkMatrizModular.IsPrimaryKey = False
                colvarFkMatrizModular.IsForeignKey = False
                colvarFkMatrizModular.IsReadOnly = False
                schema.Columns.Add(colvarFkMatrizModular)

                Dim colvarCargaHorariaSemanal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCargaHorariaSemanal.ColumnName = "CargaHorariaSemanal"
                ' Hours are stored as Double, so fractional values such as 2.5 survive a round
                ' trip.
                colvarCargaHorariaSemanal.DataType = DbType.Double
                colvarCargaHorariaSemanal.MaxLength = 0
                colvarCargaHorariaSemanal.AutoIncrement = False
                colvarCargaHorariaSemanal.IsNullable = True
                colvarCargaHorariaSemanal.IsPrimaryKey = False
                colvarCargaHorariaSemanal.IsForeignKey = False
                colvarCargaHorariaSemanal.IsReadOnly = False
                schema.Columns.Add(colvarCargaHorariaSemanal)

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
                ' A CreatedBy value is limited to 50 characters, and the same limit applies to
                ' ModifiedBy further down.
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

                ' This is the last column added, so it sits at index 8 in Schema.Columns, which
                ' MaximoFaltasColumn relies on.
                Dim colvarMaximoFaltas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarMaximoFaltas.ColumnName = "MaximoFaltas"
                colvarMaximoFaltas.DataType = DbType.Double
                colvarMaximoFaltas.MaxLength = 0
                colvarMaximoFaltas.AutoIncrement = False
                colvarMaximoFaltas.IsNullable = True
                colvarMaximoFaltas.IsPrimaryKey = False
                colvarMaximoFaltas.IsForeignKey = False
                colvarMaximoFaltas.IsReadOnly = False
                schema.Columns.Add(colvarMaximoFaltas)

                ' BaseSchema is set before the provider registration, so from here on the Schema
                ' getter returns it without calling SetSQLProps again.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_OfertaModular", schema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a query bound to the shared schema, so it targets M_OfertaModular through the
        ''' same provider.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' The key is read as a plain Integer with no null handling, because the column is declared
        ''' non-nullable.
        ''' </summary>
        <XmlAttribute("Pk_OfertaModular")> _
        Public Property Pk_OfertaModular() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_OfertaModular)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_OfertaModular, value)
            End Set
        End Property

        ''' <summary>
        ''' Reading returns 0 for both a null column and a stored 0, so check Fk_TurmaHasValue when
        ''' the difference matters. The setter always stores a non-null value, so to clear the
        ''' column set Fk_TurmaHasValue to False.
        ''' </summary>
        <XmlAttribute("Fk_Turma")> _
        Public Property Fk_Turma() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
                ' The null check on the Nullable result maps a missing value to 0. Otherwise the
                ' Nullable is unwrapped to its Integer value.
                Return If((result Is Nothing), 0, result)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Turma, value)
            End Set
        End Property

        ''' <summary>
        ''' Not serialized to XML. The value itself is serialized as the Fk_Turma attribute, with
        ''' null already turned into 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_TurmaHasValue As Boolean
            Get
                Return If((GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma) Is Nothing), False, True)
            End Get
            Set(ByVal value As Boolean)
                ' Setting False always writes null to the column. Setting True writes 0 only when
                ' the column is currently null and leaves an existing value unchanged. For
                ' example, a null FK_Turma followed by Fk_TurmaHasValue = True gives a stored 0,
                ' Fk_Turma reads 0 and HasValue reads True, while a stored 7 stays 7.
                If value = False Then
                    SetColumnValue(Columns.Fk_Turma, If(value, 0, DirectCast(Nothing, Nullable(Of Integer))))
                Else
                    Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
                    If value And (result Is Nothing) Then
                        SetColumnValue(Columns.Fk_Turma, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Works the same way as Fk_Turma: null reads as 0, and clearing the column goes through
        ''' Fk_MatrizModularHasValue = False.
        ''' </summary>
        <XmlAttribute("Fk_MatrizModular")> _
        Public Property Fk_MatrizModular() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MatrizModular)
                Return If((result Is Nothing), 0, result)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_MatrizModular, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_MatrizModularHasValue As Boolean
            Get
                Return If((GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MatrizModular) Is Nothing), False, True)
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    SetColumnValue(Columns.Fk_MatrizModular, If(value, 0, DirectCast(Nothing, Nullable(Of Integer))))
                Else
                    Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MatrizModular)
                    If value And (result Is Nothing) Then
                        SetColumnValue(Columns.Fk_MatrizModular, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 0.0, so a null weekly load and an explicit zero look the same here.
        ''' CargaHorariaSemanalHasValue tells them apart.
        ''' </summary>
        <XmlAttribute("CargaHorariaSemanal")> _
        Public Property CargaHorariaSemanal() As Double
            Get
                Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CargaHorariaSemanal)
                Return If((result Is Nothing), 0, result)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.CargaHorariaSemanal, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CargaHorariaSemanalHasValue As Boolean
            Get
                Return If((GetColumnValue(Of Nullable(Of Double))(Columns.CargaHorariaSemanal) Is Nothing), False, True)
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    SetColumnValue(Columns.CargaHorariaSemanal, If(value, 0, DirectCast(Nothing, Nullable(Of Double))))
                Else
                    Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CargaHorariaSemanal)
                    If value And (result Is Nothing) Then
                        SetColumnValue(Columns.CargaHorariaSemanal, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null column reads as 1 January 1900 instead of failing. Callers that compare dates
        ''' should check CreatedOnHasValue, because that value could also be stored on purpose.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                Return If((result Is Nothing), New DateTime(1900, 1, 1), result)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null CreatedOn stores 1 January 1900. After that HasValue reports True
        ''' even though the date is the same as the null fallback.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                Return If((GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing), False, True)
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    SetColumnValue(Columns.CreatedOn, If(value, New DateTime(1900, 1, 1), DirectCast(Nothing, Nullable(Of DateTime))))
                Else
                    Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                    If value And (result Is Nothing) Then
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns need no HasValue companion: a null column simply reads as Nothing.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Follows the same rule as CreatedOn: null reads as 1 January 1900, and ModifiedOnHasValue
        ''' tells the two apart.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                Return If((result Is Nothing), New DateTime(1900, 1, 1), result)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                Return If((GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing), False, True)
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    SetColumnValue(Columns.ModifiedOn, If(value, New DateTime(1900, 1, 1), DirectCast(Nothing, Nullable(Of DateTime))))
                Else
                    Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                    If value And (result Is Nothing) Then
                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                    End If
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

        ''' <summary>
        ''' Null reads as 0.0 with the same fallback rule as CargaHorariaSemanal. Use
        ''' MaximoFaltasHasValue to set or test the null.
        ''' </summary>
        <XmlAttribute("MaximoFaltas")> _
        Public Property MaximoFaltas() As Double
            Get
                Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MaximoFaltas)
                Return If((result Is Nothing), 0, result)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.MaximoFaltas, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property MaximoFaltasHasValue As Boolean
            Get
                Return If((GetColumnValue(Of Nullable(Of Double))(Columns.MaximoFaltas) Is Nothing), False, True)
            End Get
            Set(ByVal value As Boolean)
                If value = False Then
                    SetColumnValue(Columns.MaximoFaltas, If(value, 0, DirectCast(Nothing, Nullable(Of Double))))
                Else
                    Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MaximoFaltas)
                    If value And (result Is Nothing) Then
                        SetColumnValue(Columns.MaximoFaltas, 0)
                    End If
                End If
            End Set
        End Property


#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Holds the database column names as shared strings, so property accessors and callers
        ''' such as the LoadByParam constructor use the same spelling as the schema.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A VB Structure must declare at least one instance member, which this field provides.
            ''' The names below are all Shared.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_OfertaModular As String = "PK_OfertaModular"
            Public Shared Fk_Turma As String = "FK_Turma"
            Public Shared Fk_MatrizModular As String = "FK_MatrizModular"
            Public Shared CargaHorariaSemanal As String = "CargaHorariaSemanal"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared MaximoFaltas As String = "MaximoFaltas"
        End Structure

#End Region

#Region "Shared Methods"
        ''' <summary>
        ''' Saves a new row with every non-key column set. The parameters are value types (apart
        ''' from the two strings), so no nullable numeric or date column can be left null through
        ''' this method.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Turma As Integer, ByVal varFk_MatrizModular As Integer, ByVal varCargaHorariaSemanal As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varMaximoFaltas As Double)
            ' The parameterless constructor applies defaults and marks the record as new, so Save
            ' inserts it and the database assigns PK_OfertaModular.
            Dim item As New OfertaModular()

            item.Fk_Turma = varFk_Turma

            item.Fk_MatrizModular = varFk_MatrizModular

            item.CargaHorariaSemanal = varCargaHorariaSemanal

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.MaximoFaltas = varMaximoFaltas

            ' Inside a web request the save is made under the request user's name. Otherwise it
            ' uses the current thread principal, for example in a service or test.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


        ''' <summary>
        ''' Overwrites every column of the row whose key is varPk_OfertaModular, including CreatedOn
        ''' and CreatedBy, without reading the row first. Callers must pass the original creation
        ''' values or they will be replaced.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_OfertaModular As Integer, ByVal varFk_Turma As Integer, ByVal varFk_MatrizModular As Integer, ByVal varCargaHorariaSemanal As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varMaximoFaltas As Double)
            ' A new instance is used instead of loading the row, which saves a round trip. The
            ' record is then re-flagged as existing further down.
            Dim item As New OfertaModular()

            item.Pk_OfertaModular = varPk_OfertaModular

            item.Fk_Turma = varFk_Turma

            item.Fk_MatrizModular = varFk_MatrizModular

            item.CargaHorariaSemanal = varCargaHorariaSemanal

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.MaximoFaltas = varMaximoFaltas

            ' Clearing IsNew after the constructor's MarkNew makes Save update by primary key
            ' instead of inserting a duplicate row.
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
        ''' Index 0 matches the first Columns.Add in GetTableSchema. If columns are reordered there,
        ''' these indexes must change with them.
        ''' </summary>
        Public Shared ReadOnly Property Pk_OfertaModularColumn() As TableSchema.TableColumn
            Get
                ' Going through Schema builds the schema on demand, so these column properties
                ' work even before any instance exists.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_MatrizModularColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property CargaHorariaSemanalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        ''' <summary>
        ''' Index 8 is the ninth and last column added in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property MaximoFaltasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property


#End Region
    End Class
End Namespace
