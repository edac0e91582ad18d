' Maps rows of the dbo table EscolaAutonomiaPedagogico, reached through the
' SubSonicProviderVencimentosP provider, to records with an identity key and three nullable
' columns. It also adds a collection type that prunes its loaded items in memory. Every
' constructor and the Schema property first build the table schema and register it with the
' provider, so queries and loads can find the table. Typed properties read and write column values
' by name through the ActiveRecord base, turning database nulls into 0 or 1 January 1900 and
' exposing the null state through companion HasValue flags. The shared Insert and Update helpers
' save whole rows under the current user name.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.DataService
Imports System.Collections.Generic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC

    '''<summary>
    '''A collection of EscolaAutonomiaPedagogico objects.
    '''</summary>
    <Serializable()> _
    Public Class EscolaAutonomiaPedagogicoCollection
        Inherits ActiveList(Of EscolaAutonomiaPedagogico, EscolaAutonomiaPedagogicoCollection)

        ''' <summary>
        ''' Filters the already loaded items in place against this collection's Wheres and returns
        ''' the same instance, not a copy; no database query runs. An item is dropped as soon as one
        ''' condition fails, so the conditions combine with AND.
        ''' </summary>
        Public Function Filter() As EscolaAutonomiaPedagogicoCollection
            ' Walking from the last index down keeps the indices still to visit valid after Remove
            ' shifts later items left; with three items, removing index 2 leaves indices 1 and 0
            ' unchanged.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As EscolaAutonomiaPedagogico = Me(i)

                For Each col As SubSonic.Where In Wheres
                    Dim remove As Boolean = False

                    ' The column name is matched against public instance properties ignoring case,
                    ' so a Where on "id" finds the Id property; each Where's column must name such
                    ' a property for CanRead to be reached.
                    Dim val As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If val.CanRead Then
                        Dim testVal As Object = val.GetValue(item, Nothing)

                        ' Only Equals is acted on; a Where with any other comparison leaves remove
                        ' False and never drops an item.
                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares the boxed values by type as well as
                                ' value, so an Integer 5 checked against a Long 5 parameter counts
                                ' as different and the item is removed; a null property value
                                ' matches only a null parameter.
                                If Not Object.Equals(testVal, col.ParameterValue) Then
                                    remove = True
                                End If
                        End Select

                        If remove Then
                            Me.Remove(item)
                            ' Once the item is removed the remaining conditions are skipped, so
                            ' none of them runs against an item no longer in the list.
                            Exit For
                        End If
                    End If
                Next
            Next

            Return Me
        End Function
    End Class


    ''' <summary>
    ''' This is an ActiveRecord class which wraps the EscolaAutonomiaPedagogico table.
    ''' </summary>
    <Serializable()> _
    Public Class EscolaAutonomiaPedagogico
        Inherits ActiveRecord(Of EscolaAutonomiaPedagogico)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds a blank record for insertion. The schema is built first so the defaults step has
        ''' columns to work on, and MarkNew comes last so a later Save inserts.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Passing False leaves the column values unset, and passing True applies ForceDefaults
        ''' instead of the SetDefaults used by the other constructors; either way the record is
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
        ''' Loads the row whose ID primary key equals keyID; unlike the blank constructors it does
        ''' not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by matching the named column against columnValue, with defaults applied
        ''' beforehand.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared so that both the static Schema property and every constructor can make sure the
        ''' schema exists before touching columns.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Builds the schema on first access, so shared members such as CreateQuery and the
                ' typed column properties work before any instance exists.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' The guard skips the build once the base reports the schema initialized, so repeated
            ' calls from each constructor reuse it and do not register it again.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("EscolaAutonomiaPedagogico", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Columns are added in this order, and the typed column properties below fetch
                ' them by position 0 to 3, so reordering or inserting a column here changes what
                ' those properties return.
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                ' The database generates ID as an identity, which is why Insert never sets it.
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False
                schema.Columns.Add(colvarId)

                Dim colvarIDAutonomia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarIDAutonomia.ColumnName = "IDAutonomia"
                colvarIDAutonomia.DataType = DbType.Int32
                colvarIDAutonomia.MaxLength = 0
                colvarIDAutonomia.AutoIncrement = False
                ' Being nullable is what lets the companion HasValue property store Nothing for
                ' this column.
                colvarIDAutonomia.IsNullable = True
                colvarIDAutonomia.IsPrimaryKey = False
                colvarIDAutonomia.IsForeignKey = False
                colvarIDAutonomia.IsReadOnly = False
                schema.Columns.Add(colvarIDAutonomia)

                Dim colvarNivelEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNivelEnsino.ColumnName = "NivelEnsino"
                colvarNivelEnsino.DataType = DbType.Int32
                colvarNivelEnsino.MaxLength = 0
                colvarNivelEnsino.AutoIncrement = False
                colvarNivelEnsino.IsNullable = True
                colvarNivelEnsino.IsPrimaryKey = False
                colvarNivelEnsino.IsForeignKey = False
                colvarNivelEnsino.IsReadOnly = False
                schema.Columns.Add(colvarNivelEnsino)

                Dim colvarDataAutonomia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDataAutonomia.ColumnName = "DataAutonomia"
                colvarDataAutonomia.DataType = DbType.DateTime
                colvarDataAutonomia.MaxLength = 0
                colvarDataAutonomia.AutoIncrement = False
                colvarDataAutonomia.IsNullable = True
                colvarDataAutonomia.IsPrimaryKey = False
                colvarDataAutonomia.IsForeignKey = False
                colvarDataAutonomia.IsReadOnly = False
                schema.Columns.Add(colvarDataAutonomia)

                ' Stored before provider registration so that the Schema property and the base
                ' class see the finished table.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("EscolaAutonomiaPedagogico", schema)
            End If
        End Sub

        ''' <summary>
        ''' Starts a query on this table through Schema, which builds the schema if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        <XmlAttribute("Id")> _
        Public Property Id() As Integer
            Get
                ' ID is not nullable, so it is read directly as Integer with no fallback.
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id, value)
            End Set
        End Property

        <XmlAttribute("IDAutonomia")> _
        Public Property IDAutonomia() As Integer
            Get
                ' A database null reads as 0, indistinguishable from a stored 0; check
                ' IDAutonomiaHasValue to tell them apart.
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDAutonomia), 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.IDAutonomia, value)
            End Set
        End Property
        ''' <summary>
        ''' Left out of XML, so only the IDAutonomia attribute is written and a null serializes the
        ''' same as 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IDAutonomiaHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDAutonomia) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim i As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDAutonomia)
                ' False writes a database null; True writes 0 only when the column is currently
                ' null, so setting True on a column holding 7 keeps 7.
                If Not value Then
                    SetColumnValue(Columns.IDAutonomia, Nothing)
                ElseIf value And Not i.HasValue Then
                    SetColumnValue(Columns.IDAutonomia, 0)
                End If
            End Set
        End Property

        <XmlAttribute("NivelEnsino")> _
        Public Property NivelEnsino() As Integer
            Get
                ' A null reads as 0, the same as for IDAutonomia.
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.NivelEnsino), 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NivelEnsino, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property NivelEnsinoHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.NivelEnsino) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim i As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NivelEnsino)
                If Not value Then
                    SetColumnValue(Columns.NivelEnsino, Nothing)
                ElseIf value And Not i.HasValue Then
                    SetColumnValue(Columns.NivelEnsino, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DataAutonomia")> _
        Public Property DataAutonomia() As DateTime
            Get
                ' A null date reads as 1 January 1900, the same value the HasValue setter below
                ' stores when switched on for a null column.
                Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataAutonomia), New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataAutonomia, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DataAutonomiaHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataAutonomia) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim i As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataAutonomia)
                If Not value Then
                    SetColumnValue(Columns.DataAutonomia, Nothing)
                ElseIf value And Not i.HasValue Then
                    ' Turning the flag on for a null date stores 1 January 1900, matching the
                    ' getter's fallback, so the visible value does not change.
                    SetColumnValue(Columns.DataAutonomia, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Methods"

#End Region

#Region "Shared Methods"

        ''' <summary>
        ''' All three values are always written, so this helper cannot store a null; an instance
        ''' with its HasValue flags can.
        ''' </summary>
        Public Shared Sub Insert(ByVal varIDAutonomia As Integer, ByVal varNivelEnsino As Integer, ByVal varDataAutonomia As DateTime)
            Dim item As New EscolaAutonomiaPedagogico()

            item.IDAutonomia = varIDAutonomia

            item.NivelEnsino = varNivelEnsino

            item.DataAutonomia = varDataAutonomia

            ' Inside a web request the saving user is the request identity's name; outside one,
            ' the thread principal's name is used.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Builds a fresh record instead of loading the row, so each of the three columns is
        ''' overwritten with the values passed here.
        ''' </summary>
        Public Shared Sub Update(ByVal varId As Integer, ByVal varIDAutonomia As Integer, ByVal varNivelEnsino As Integer, ByVal varDataAutonomia As DateTime)
            Dim item As New EscolaAutonomiaPedagogico()

            item.Id = varId

            item.IDAutonomia = varIDAutonomia

            item.NivelEnsino = varNivelEnsino

            item.DataAutonomia = varDataAutonomia

            ' Clearing IsNew makes Save issue an update keyed on varId rather than an insert.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                ' Position 0 matches the ID column, which GetTableSchema adds first.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property IDAutonomiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property NivelEnsinoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DataAutonomiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance member, and this field
            ''' supplies it; the shared strings are the column names the properties pass to the
            ''' base.
            ''' </summary>
            Dim x As Integer
            Public Shared Id As String = "ID"
            Public Shared IDAutonomia As String = "IDAutonomia"
            Public Shared NivelEnsino As String = "NivelEnsino"
            Public Shared DataAutonomia As String = "DataAutonomia"
        End Structure

#End Region

    End Class
End Namespace
