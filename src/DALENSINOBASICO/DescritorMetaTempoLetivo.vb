' Maps one row of the dbo.CA_DescritorMetaTempoLetivo table to an object with typed properties,
' built on SubSonic's ActiveRecord base. Every constructor first describes the table's ten columns
' and registers that description with the SubSonicProviderEnsinoBasico provider. Each property
' then reads or writes its value through a column name string held in the nested Columns
' structure. Nullable integer, boolean and date columns are exposed as plain values with fixed
' fallback defaults, and each is paired with a HasValue property that reports or sets database
' null. Shared Insert and Update methods build a record from loose parameters and save it under
' the current web or thread user name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Xml.Serialization
Imports ServiceStack.DataAnnotations


Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' ActiveRecord class which wraps the CA_DescritorMetaTempoLetivo table
    ''' </summary>
    <System.Serializable()> _
    Public Class DescritorMetaTempoLetivo
        Inherits ActiveRecord(Of DescritorMetaTempoLetivo)


#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Parameterless constructor for a fresh row. The schema is built first, then the base
        ''' class defaults are applied, and the record is marked new so that a later Save inserts it
        ''' rather than updating.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, SetDefaults is never called here. When
        ''' useDatabaseDefaults is True, ForceDefaults is applied instead. When it is False, the
        ''' record starts with no defaults at all, though it is still marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Thin wrapper so that the constructors share one call to the base class default setter.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row whose primary key equals keyID. MarkNew is not called, so whether
        ''' the record counts as new is left to the load.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row found by matching one column to columnValue. The columnName is expected to
        ''' be one of the strings in the Columns structure.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared so that the Schema property can build the table description before any instance
        ''' exists. Every constructor calls it first because the property accessors look columns up
        ''' through BaseSchema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub


#End Region

#Region "Schema Accessor"

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Lazy build: Schema, CreateQuery and the typed column accessors all work even
                ' when no instance has been constructed yet.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' This guard stops repeated constructor calls from rebuilding the column list and
            ' registering the schema with the provider again.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("CA_DescritorMetaTempoLetivo", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                ' The provider named in the table constructor above must be the same one the
                ' schema is registered with at the end of this method.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_DescritorMetaTempoLetivo As New TableSchema.TableColumn(schema)
                ' The order in which columns are added matters. The Typed Columns region reads
                ' them by position, with 0 for the primary key through 9 for HoraTermo, so
                ' inserting or reordering a column here shifts every one of those indexes.
                colvarPk_DescritorMetaTempoLetivo.ColumnName = "PK_DescritorMetaTempoLetivo"
                colvarPk_DescritorMetaTempoLetivo.DataType = DbType.Int32
                colvarPk_DescritorMetaTempoLetivo.MaxLength = 0
                ' Auto-increment plus primary key means the database generates this value on
                ' insert. The value then identifies the row for LoadByKey and for the shared
                ' Update method.
                colvarPk_DescritorMetaTempoLetivo.AutoIncrement = True
                colvarPk_DescritorMetaTempoLetivo.IsNullable = False
                colvarPk_DescritorMetaTempoLetivo.IsPrimaryKey = True
                colvarPk_DescritorMetaTempoLetivo.IsForeignKey = False
                colvarPk_DescritorMetaTempoLetivo.IsReadOnly = False
                schema.Columns.Add(colvarPk_DescritorMetaTempoLetivo)

                Dim colvarFk_DescritorMetaDia As New TableSchema.TableColumn(schema)
                colvarFk_DescritorMetaDia.ColumnName = "FK_DescritorMetaDia"
                colvarFk_DescritorMetaDia.DataType = DbType.Int32
                colvarFk_DescritorMetaDia.MaxLength = 0
                colvarFk_DescritorMetaDia.AutoIncrement = False
                ' Nullable. This is why the Fk_DescritorMetaDia property is paired with
                ' Fk_DescritorMetaDiaHasValue.
                colvarFk_DescritorMetaDia.IsNullable = True
                colvarFk_DescritorMetaDia.IsPrimaryKey = False
                colvarFk_DescritorMetaDia.IsForeignKey = False
                colvarFk_DescritorMetaDia.IsReadOnly = False
                schema.Columns.Add(colvarFk_DescritorMetaDia)

                Dim colvarTempoLetivo As New TableSchema.TableColumn(schema)
                colvarTempoLetivo.ColumnName = "TempoLetivo"
                colvarTempoLetivo.DataType = DbType.Int32
                colvarTempoLetivo.MaxLength = 0
                colvarTempoLetivo.AutoIncrement = False
                colvarTempoLetivo.IsNullable = True
                colvarTempoLetivo.IsPrimaryKey = False
                colvarTempoLetivo.IsForeignKey = False
                colvarTempoLetivo.IsReadOnly = False
                schema.Columns.Add(colvarTempoLetivo)

                Dim colvarAtivo As New TableSchema.TableColumn(schema)
                colvarAtivo.ColumnName = "Ativo"
                colvarAtivo.DataType = DbType.Boolean
                colvarAtivo.MaxLength = 0
                colvarAtivo.AutoIncrement = False
                colvarAtivo.IsNullable = True
                colvarAtivo.IsPrimaryKey = False
                colvarAtivo.IsForeignKey = False
                colvarAtivo.IsReadOnly = False
                schema.Columns.Add(colvarAtivo)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                ' AnsiString with MaxLength 50 describes a non-Unicode text column of up to 50
                ' characters. ModifiedBy, HoraInicio and HoraTermo are described the same way.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                Dim colvarHoraInicio As New TableSchema.TableColumn(schema)
                colvarHoraInicio.ColumnName = "HoraInicio"
                ' The start and end hours are kept as text. Nothing in this schema parses them as
                ' times or checks that the start comes before the end.
                colvarHoraInicio.DataType = DbType.AnsiString
                colvarHoraInicio.MaxLength = 50
                colvarHoraInicio.AutoIncrement = False
                colvarHoraInicio.IsNullable = True
                colvarHoraInicio.IsPrimaryKey = False
                colvarHoraInicio.IsForeignKey = False
                colvarHoraInicio.IsReadOnly = False
                schema.Columns.Add(colvarHoraInicio)

                Dim colvarHoraTermo As New TableSchema.TableColumn(schema)
                colvarHoraTermo.ColumnName = "HoraTermo"
                colvarHoraTermo.DataType = DbType.AnsiString
                colvarHoraTermo.MaxLength = 50
                colvarHoraTermo.AutoIncrement = False
                colvarHoraTermo.IsNullable = True
                colvarHoraTermo.IsPrimaryKey = False
                colvarHoraTermo.IsForeignKey = False
                colvarHoraTermo.IsReadOnly = False
                schema.Columns.Add(colvarHoraTermo)

                ' BaseSchema is assigned before the provider registration, so the Schema property
                ' sees the finished table even if registration fails.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_DescritorMetaTempoLetivo", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"

        ''' <summary>
        ''' Returns a query builder bound to this table. It goes through the Schema property, so the
        ''' schema is built on demand.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_DescritorMetaTempoLetivo")> _
        Public Property Pk_DescritorMetaTempoLetivo() As Integer
            Get
                ' The primary key column is not nullable, so it is read directly as an Integer
                ' with no null fallback.
                Return GetColumnValue(Of Integer)(Columns.Pk_DescritorMetaTempoLetivo)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_DescritorMetaTempoLetivo, value)
            End Set
        End Property

        <XmlAttribute("Fk_DescritorMetaDia")> _
        Public Property Fk_DescritorMetaDia() As Integer
            Get
                ' A null column reads as 0. Callers cannot tell null apart from a stored 0 without
                ' checking Fk_DescritorMetaDiaHasValue.
                Dim hasValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_DescritorMetaDia)
                If hasValue.HasValue Then
                    Return hasValue.Value
                Else
                    Return 0
                End If
            End Get
            Set(value As Integer)
                ' The setter always stores a concrete value and never null. To clear the column,
                ' set Fk_DescritorMetaDiaHasValue to False.
                SetColumnValue(Columns.Fk_DescritorMetaDia, value)
            End Set
        End Property
        <XmlIgnore()>
        Public Property Fk_DescritorMetaDiaHasValue() As Boolean
            Get
                Dim hasValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_DescritorMetaDia)
                If hasValue.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(value As Boolean)
                Dim hasValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_DescritorMetaDia)
                ' False writes database null. True writes 0 only when the column is currently
                ' null, so any existing value survives. For example, if the column holds 7,
                ' setting True leaves it at 7; if the column is null, setting True stores 0.
                If value = False Then
                    SetColumnValue(Columns.Fk_DescritorMetaDia, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    SetColumnValue(Columns.Fk_DescritorMetaDia, 0)
                End If
            End Set
        End Property


        <XmlAttribute("TempoLetivo")> _
        Public Property TempoLetivo() As Integer
            Get
                ' Same rule as the foreign key column: a null column reads as 0.
                Dim hasValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TempoLetivo)
                If hasValue.HasValue Then
                    Return hasValue.Value
                Else
                    Return 0
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.TempoLetivo, value)
            End Set
        End Property
        <XmlIgnore()>
        Public Property TempoLetivoHasValue() As Boolean
            Get
                Dim hasValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TempoLetivo)
                If hasValue.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(value As Boolean)
                Dim hasValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TempoLetivo)
                ' Same rules as Fk_DescritorMetaDiaHasValue. False clears the column to null, and
                ' True fills in 0 only when the column is null.
                If value = False Then
                    SetColumnValue(Columns.TempoLetivo, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    SetColumnValue(Columns.TempoLetivo, 0)
                End If
            End Set
        End Property


        <XmlAttribute("Ativo")> _
        Public Property Ativo() As Boolean
            Get
                ' A null column reads as False, which looks the same as a stored False unless
                ' AtivoHasValue is checked.
                Dim hasValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)
                If hasValue.HasValue Then
                    Return hasValue.Value
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Ativo, value)
            End Set
        End Property
        <XmlIgnore()>
        Public Property AtivoHasValue() As Boolean
            Get
                Dim hasValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)
                If hasValue.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(value As Boolean)
                Dim hasValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)
                If value = False Then
                    SetColumnValue(Columns.Ativo, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    SetColumnValue(Columns.Ativo, False)
                End If
            End Set
        End Property


        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim value As DateTime
                Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If hasValue.HasValue Then
                    value = hasValue.Value
                Else
                    ' A null date reads as the fixed fallback date built here, not as
                    ' DateTime.MinValue. Code that checks for a missing date must use
                    ' CreatedOnHasValue or compare against this same date.
                    value = New DateTime(1900, 1, 1)
                End If
                Return value
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore()>
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If hasValue.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(value As Boolean)
                Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If value = False Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    ' This writes the same fallback date that the getter returns for null.
                    ' Afterwards the getter's result is unchanged, but the column is no longer
                    ' null and that date will be saved.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property


        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Text columns have no HasValue pair. A null column comes back as Nothing.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim value As DateTime
                Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If hasValue.HasValue Then
                    value = hasValue.Value
                Else
                    ' Same fallback date as CreatedOn. Keep the two getters and the two HasValue
                    ' setters in step if the date is ever changed.
                    value = New DateTime(1900, 1, 1)
                End If
                Return value
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()>
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If hasValue.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(value As Boolean)
                Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If value = False Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not hasValue.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property


        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        <XmlAttribute("HoraInicio")> _
        Public Property HoraInicio() As String
            Get
                Return GetColumnValue(Of String)(Columns.HoraInicio)
            End Get
            Set(value As String)
                SetColumnValue(Columns.HoraInicio, value)
            End Set
        End Property

        <XmlAttribute("HoraTermo")> _
        Public Property HoraTermo() As String
            Get
                Return GetColumnValue(Of String)(Columns.HoraTermo)
            End Get
            Set(value As String)
                SetColumnValue(Columns.HoraTermo, value)
            End Set
        End Property

#End Region

#Region "Aggregates"

#End Region

#Region "Fetch By Foreign Key Functions"

#End Region

#Region "ObjectDataSource support"


        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(varFk_DescritorMetaDia As Integer, varTempoLetivo As Integer, varAtivo As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varHoraInicio As String, varHoraTermo As String)
            ' The default constructor applies defaults and marks the record new, so Save inserts
            ' it and the database generates the primary key.
            Dim item As New DescritorMetaTempoLetivo()

            ' Each nullable column receives a concrete value here. This path can never store null
            ' for the foreign key, TempoLetivo, Ativo or the two dates; a default Date argument is
            ' saved as-is.
            item.Fk_DescritorMetaDia = varFk_DescritorMetaDia
            item.TempoLetivo = varTempoLetivo
            item.Ativo = varAtivo
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.HoraInicio = varHoraInicio
            item.HoraTermo = varHoraTermo

            ' Outside a web request HttpContext.Current is Nothing, so the name is taken from the
            ' thread's current principal instead. Either way, that user name is passed to Save.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(varPk_DescritorMetaTempoLetivo As Integer, varFk_DescritorMetaDia As Integer, varTempoLetivo As Integer, varAtivo As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varHoraInicio As String, varHoraTermo As String)
            ' The record is built purely from the parameters, without loading the existing row
            ' first.
            Dim item As New DescritorMetaTempoLetivo()

            item.Pk_DescritorMetaTempoLetivo = varPk_DescritorMetaTempoLetivo
            item.Fk_DescritorMetaDia = varFk_DescritorMetaDia
            item.TempoLetivo = varTempoLetivo
            item.Ativo = varAtivo
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.HoraInicio = varHoraInicio
            item.HoraTermo = varHoraTermo
            ' Setting IsNew to False makes Save update the row identified by
            ' varPk_DescritorMetaTempoLetivo rather than insert a new one. Every column is
            ' overwritten with the passed values, including the creation fields.
            item.IsNew = False

            ' The user name is resolved the same way as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


#End Region

#Region "Typed Columns"

        Public Shared ReadOnly Property Pk_DescritorMetaTempoLetivoColumn() As TableSchema.TableColumn
            Get
                ' This index must match the order used in GetTableSchema. The same holds for the
                ' nine accessors below, which use indexes 1 through 9.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DescritorMetaDiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property TempoLetivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property AtivoColumn() As TableSchema.TableColumn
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

        Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property HoraTermoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' These are the column name constants used by every property accessor. Each value must
        ''' equal the ColumnName set in GetTableSchema. The strings keep the database casing, for
        ''' example PK_ and FK_, which differs from the property names Pk_ and Fk_.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_DescritorMetaTempoLetivo As String = "PK_DescritorMetaTempoLetivo"
            Public Shared Fk_DescritorMetaDia As String = "FK_DescritorMetaDia"
            Public Shared TempoLetivo As String = "TempoLetivo"
            Public Shared Ativo As String = "Ativo"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared HoraInicio As String = "HoraInicio"
            Public Shared HoraTermo As String = "HoraTermo"
        End Structure

#End Region

    End Class
End Namespace
