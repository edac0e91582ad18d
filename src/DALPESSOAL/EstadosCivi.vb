' Maps the EstadosCivis table in the dbo schema to an ActiveRecord type with an auto-increment
' integer key and two optional text columns, and pairs it with a list type that can prune its
' loaded rows in memory. Every constructor first builds or reuses the shared table schema, which
' is registered once with the named SubSonic provider, and only then applies defaults, marks the
' record new or loads it. Property accessors read and write column values through the names in the
' Columns structure, and the shared Insert and Update helpers fill a record and save it under the
' current user's name.
Option Strict Off
Option Explicit On 

Imports System
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the EstadosCivi class.
''' </summary>
<Serializable()> _
Public Class EstadosCiviCollection
    Inherits ActiveList(Of EstadosCivi, EstadosCiviCollection)

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Keeps only the loaded items that satisfy every Equals condition in wheres and removes the
    ''' rest from this same list, which it then returns; conditions with any other comparison never
    ''' cause a removal.
    ''' </summary>
    Public Function Filter() As EstadosCiviCollection
        ' Walks from the last index down so that removing the current item cannot shift the
        ' indexes still to be visited; with three items, removing index 1 leaves index 0 in place
        ' for the next pass.
        For i As Integer = Count - 1 To 0 Step -1
            Dim item As EstadosCivi = Me(i)
            ' Every condition is tested against the same item, so the conditions combine as a
            ' logical AND.
            For Each col As SubSonic.Where In wheres
                Dim remove As Boolean = False
                ' The condition's column name must match the property name apart from case, since
                ' it is looked up by reflection with IgnoreCase.
                Dim pi As PropertyInfo = item.GetType.GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim property_value As Object = pi.GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals treats two Nothing values as equal, and boxed values
                            ' of different numeric types, such as a Long 1 and an Integer 1, as
                            ' unequal.
                            If Not Object.Equals(property_value, col.ParameterValue) Then remove = True
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
''' <summary>
''' This is an ActiveRecord class which wraps the EstadosCivis table.
''' </summary>
<Serializable()> _
Public Class EstadosCivi
    Inherits ActiveRecord(Of EstadosCivi)

#Region ".ctors and Default Settings"
    ''' <summary>
    ''' Creates a new <see cref="EstadosCivi"/> instance.
    ''' </summary>
    Public Sub New()
        ' The schema is built first so the column set exists before defaults are applied and the
        ' record is marked new.
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' With False, neither SetDefaults nor ForceDefaults runs; with True, ForceDefaults runs in
    ''' place of the regular defaults.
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
    ''' Loads an existing row by primary key after applying defaults and, unlike the parameterless
    ''' constructor, does not call MarkNew.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()

        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    Public Sub New(columnName As String, columnValue As Object)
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
    ''' Builds the schema on first access, so CreateQuery and the column accessors work before any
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

    Private Shared Sub GetTableSchema()

        ' This check makes the build happen once; later calls reuse the schema already stored in
        ' BaseSchema.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("EstadosCivis", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' Columns are added in a fixed order, and the column accessors at the end of the class
            ' read them back by index 0 to 2.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPk_EstadoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_EstadoCivil.ColumnName = "PK_EstadoCivil"
            colvarPk_EstadoCivil.DataType = DbType.Int32
            colvarPk_EstadoCivil.MaxLength = 0
            ' The key is generated by the database, so Insert never assigns it.
            colvarPk_EstadoCivil.AutoIncrement = True
            colvarPk_EstadoCivil.IsNullable = False
            colvarPk_EstadoCivil.IsPrimaryKey = True
            colvarPk_EstadoCivil.IsForeignKey = False
            colvarPk_EstadoCivil.IsReadOnly = False
            schema.Columns.Add(colvarPk_EstadoCivil)

            Dim colvarEstadoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarEstadoCivil.ColumnName = "EstadoCivil"
            colvarEstadoCivil.DataType = DbType.AnsiString
            colvarEstadoCivil.MaxLength = 50
            colvarEstadoCivil.AutoIncrement = False
            colvarEstadoCivil.IsNullable = True
            colvarEstadoCivil.IsPrimaryKey = False
            colvarEstadoCivil.IsForeignKey = False
            colvarEstadoCivil.IsReadOnly = False
            schema.Columns.Add(colvarEstadoCivil)

            Dim colvarDescricaoExtra As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDescricaoExtra.ColumnName = "DescricaoExtra"
            colvarDescricaoExtra.DataType = DbType.AnsiString
            colvarDescricaoExtra.MaxLength = 100
            colvarDescricaoExtra.AutoIncrement = False
            colvarDescricaoExtra.IsNullable = True
            colvarDescricaoExtra.IsPrimaryKey = False
            colvarDescricaoExtra.IsForeignKey = False
            colvarDescricaoExtra.IsReadOnly = False
            schema.Columns.Add(colvarDescricaoExtra)

            ' Stores the finished schema for this type, then registers it with the provider under
            ' the table name so queries can resolve the table.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("EstadosCivis", schema)
        End If
    End Sub

    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    <XmlAttribute("Pk_EstadoCivil")> _
    Public Property Pk_EstadoCivil() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_EstadoCivil)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_EstadoCivil, value)
        End Set
    End Property
    <XmlAttribute("EstadoCivil")> _
    Public Property EstadoCivil() As String
        Get
            Return GetColumnValue(Of String)(Columns.EstadoCivil)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EstadoCivil, value)
        End Set
    End Property
    <XmlAttribute("DescricaoExtra")> _
    Public Property DescricaoExtra() As String
        Get
            Return GetColumnValue(Of String)(Columns.DescricaoExtra)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DescricaoExtra, value)
        End Set
    End Property

#End Region


#Region "Website Helpers"

#Region "Inserts and Updates"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varEstadoCivil As String, ByVal varDescricaoExtra As String)
        ' The parameterless constructor applies defaults and marks the record new before the two
        ' columns are assigned.
        Dim new_record As New EstadosCivi
        With new_record
            .EstadoCivil = varEstadoCivil
            .DescricaoExtra = varDescricaoExtra

            ' Saves under the web request's user name inside an HTTP request, and under the thread
            ' principal's name otherwise.
            If Not System.Web.HttpContext.Current Is Nothing Then
                .Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                .Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_EstadoCivil As Integer, ByVal varEstadoCivil As String, ByVal varDescricaoExtra As String)
        ' Builds a fresh record instead of loading the row, so only the key and the two columns
        ' passed in are set.
        Dim new_record As New EstadosCivi

        With new_record
            .Pk_EstadoCivil = varPk_EstadoCivil
            .EstadoCivil = varEstadoCivil
            .DescricaoExtra = varDescricaoExtra
            ' Clearing IsNew makes Save update the row identified by Pk_EstadoCivil rather than
            ' insert one.
            .IsNew = False

            If Not System.Web.HttpContext.Current Is Nothing Then
                .Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                .Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End With
    End Sub

#End Region

#Region "Shared Fetchers"


#End Region

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names used by the property accessors; each must match the ColumnName given
    ''' to the schema.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        Public Shared Pk_EstadoCivil As String = "PK_EstadoCivil"
        Public Shared EstadoCivil As String = "EstadoCivil"
        Public Shared DescricaoExtra As String = "DescricaoExtra"
    End Structure


    ''' <summary>
    ''' Returns the column by position, so it depends on PK_EstadoCivil being the first column
    ''' added.
    ''' </summary>
    Public Shared ReadOnly Property Pk_EstadoCivilColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property


    Public Shared ReadOnly Property EstadoCivilColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property


    Public Shared ReadOnly Property DescricaoExtraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property


#End Region

End Class
End Namespace
