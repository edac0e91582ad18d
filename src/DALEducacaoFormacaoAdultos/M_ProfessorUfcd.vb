' Maps the M_ProfessorUfcd table of the SubSonicProviderEFA provider to the ActiveRecord class
' ProfessorUfcd and its ActiveList collection. Constructors and shared accessors make sure the
' six-column schema is built once and registered with the provider before any load, query or save.
' Column values pass through typed properties keyed by the names in Columns, and nullable columns
' come with a HasValue partner that can write NULL. Filter removes loaded items that fail an
' equality where, and the shared Insert and Update helpers build a record from arguments and save
' it under the current user's name.
Option Explicit On
Option Strict On

Imports System
Imports System.Collections.Generic
Imports InovarMais.Core

Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALEducacaoFormacaoAdultos
''' <summary>
''' Strongly-typed collection for the ProfessorUfcd class.
''' </summary>
' <remarks>
' This object is an ActiveRecord collection - meaning it can be saved to the database as a whole collection
' Any and all database commands can be applied to this collection
' All initial loading is done ad-hoc, using a var loader interface...use the Where property to add 
' your own where statements about the data
' </remarks>
<Serializable()> _
Partial Public Class ProfessorUfcdCollection
    Inherits ActiveList(Of ProfessorUfcd, ProfessorUfcdCollection)

    ''' <summary>
    ''' Prunes items already loaded, working from the end of the list, and keeps only those equal to
    ''' every Equals where. Example: three items with Activo True, False, True and one where Activo
    ''' = True leave the first and third; the item at index 1 is removed.
    ''' </summary>
    Public Function Filter() As ProfessorUfcdCollection
        ' Iterating backwards keeps the remaining indexes valid after Remove shortens the list.
        For i As Integer = (Me.Count - 1) To 0 Step -1
            Dim item As ProfessorUfcd = Me(i)
            ' Wheres combine as AND; the loop stops at the first one the item fails.
            For Each wt As Where In wheres
                Dim bMatch As Boolean = False
                Select Case wt.ColumnName
                    Case Else
                        ' Looks the property up on the runtime type of the item. ColumnName must
                        ' match a public property name, and a Nothing value matches only Nothing.
                        Dim propInfo As Reflection.PropertyInfo = item.GetType().GetProperty(wt.ColumnName)
                        If propInfo.CanRead Then
                            Dim val As Object = propInfo.GetValue(item, Nothing)
                            ' Only Comparison.Equals is evaluated; a where with any other
                            ' Comparison leaves bMatch False and therefore never removes an item.
                            Select Case wt.Comparison
                                Case Comparison.Equals
                                    ' Object.Equals also compares types, so the ParameterValue has
                                    ' to be of the property's own type, for example Integer for
                                    ' Fk_ModuloUfcdTurma, to count as equal.
                                    If Not Object.Equals(val, wt.ParameterValue) Then
                                        bMatch = True
                                    End If
                            End Select
                        End If
                End Select
                If bMatch Then
                    ' Exit For follows the removal, since the item is out of the list and no
                    ' further where needs testing.
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' The same collection instance comes back, so calls can be chained.
        Return Me
    End Function
End Class
''' <summary>
''' This is an ActiveRecord class which wraps the M_ProfessorUfcd table.
''' </summary>
<Serializable()> _
Partial Public Class ProfessorUfcd
    Inherits ActiveRecord(Of ProfessorUfcd)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Order matters: the schema must be ready before SetDefaults, and MarkNew makes a later Save
    ''' insert the row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' True swaps SetDefaults for ForceDefaults; False skips defaults entirely but still marks the
    ''' record as new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Shared default step used by the parameterless and both loading constructors.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads by primary key after building the schema and setting defaults; MarkNew is not called
    ''' on this path.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the record whose column columnName equals columnValue, columnName being a table column
    ''' name like those in Columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Delegates to GetTableSchema, which returns at once when the schema is already set up, so
    ''' calling it from each constructor costs little.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessors"

    ''' <summary>
    ''' Lazily builds the schema when BaseSchema is Nothing, letting shared members be used with no
    ''' instance created.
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
        ' Builds and registers the schema only when IsSchemaInitialized is False, so repeated
        ' constructor calls reuse it.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("M_ProfessorUfcd", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkProfessorUfcd As New TableSchema.TableColumn(schema)
            colvarPkProfessorUfcd.ColumnName = "Pk_ProfessorUfcd"
            colvarPkProfessorUfcd.DataType = DbType.Int32
            colvarPkProfessorUfcd.MaxLength = 0
            ' AutoIncrement key assigned by the database on insert; Insert leaves it unset for
            ' that reason.
            colvarPkProfessorUfcd.AutoIncrement = True
            colvarPkProfessorUfcd.IsNullable = False
            colvarPkProfessorUfcd.IsPrimaryKey = True
            colvarPkProfessorUfcd.IsForeignKey = False
            colvarPkProfessorUfcd.IsReadOnly = False
            ' The Add order sets each column's position, which the typed column accessors read:
            ' key 0, Fk_ModuloUfcdTurma 1, Fk_Professor 2, Inicio 3, Fim 4, Activo 5.
            schema.Columns.Add(colvarPkProfessorUfcd)

            Dim colvarFkModuloUfcdTurma As New TableSchema.TableColumn(schema)
            colvarFkModuloUfcdTurma.ColumnName = "Fk_ModuloUfcdTurma"
            colvarFkModuloUfcdTurma.DataType = DbType.Int32
            colvarFkModuloUfcdTurma.MaxLength = 0
            colvarFkModuloUfcdTurma.AutoIncrement = False
            colvarFkModuloUfcdTurma.IsNullable = False
            colvarFkModuloUfcdTurma.IsPrimaryKey = False
            colvarFkModuloUfcdTurma.IsForeignKey = True
            colvarFkModuloUfcdTurma.IsReadOnly = False
            ' Links the column to M_ModuloUfcdTurma, the table the ModuloUfcdTurma property
            ' fetches from.
            colvarFkModuloUfcdTurma.ForeignKeyTableName = "M_ModuloUfcdTurma"
            schema.Columns.Add(colvarFkModuloUfcdTurma)

            Dim colvarFkProfessor As New TableSchema.TableColumn(schema)
            colvarFkProfessor.ColumnName = "Fk_Professor"
            colvarFkProfessor.DataType = DbType.Int32
            colvarFkProfessor.MaxLength = 0
            colvarFkProfessor.AutoIncrement = False
            ' Nullable, so Fk_ProfessorHasValue exists to store and detect NULL separately from 0.
            colvarFkProfessor.IsNullable = True
            colvarFkProfessor.IsPrimaryKey = False
            colvarFkProfessor.IsForeignKey = False
            colvarFkProfessor.IsReadOnly = False
            schema.Columns.Add(colvarFkProfessor)

            Dim colvarInicio As New TableSchema.TableColumn(schema)
            colvarInicio.ColumnName = "Inicio"
            colvarInicio.DataType = DbType.AnsiString
            ' Required text of declared length 50; Fim below has the same shape.
            colvarInicio.MaxLength = 50
            colvarInicio.AutoIncrement = False
            colvarInicio.IsNullable = False
            colvarInicio.IsPrimaryKey = False
            colvarInicio.IsForeignKey = False
            colvarInicio.IsReadOnly = False
            schema.Columns.Add(colvarInicio)

            Dim colvarFim As New TableSchema.TableColumn(schema)
            colvarFim.ColumnName = "Fim"
            colvarFim.DataType = DbType.AnsiString
            colvarFim.MaxLength = 50
            colvarFim.AutoIncrement = False
            colvarFim.IsNullable = False
            colvarFim.IsPrimaryKey = False
            colvarFim.IsForeignKey = False
            colvarFim.IsReadOnly = False
            schema.Columns.Add(colvarFim)

            Dim colvarActivo As New TableSchema.TableColumn(schema)
            colvarActivo.ColumnName = "Activo"
            colvarActivo.DataType = DbType.Boolean
            colvarActivo.MaxLength = 0
            colvarActivo.AutoIncrement = False
            ' Nullable boolean, read through Activo and ActivoHasValue.
            colvarActivo.IsNullable = True
            colvarActivo.IsPrimaryKey = False
            colvarActivo.IsForeignKey = False
            colvarActivo.IsReadOnly = False
            schema.Columns.Add(colvarActivo)

            ' Once BaseSchema holds the schema, Schema returns it without a rebuild.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEFA").AddSchema("M_ProfessorUfcd", schema)
        End If
    End Sub

    ''' <summary>
    ''' Query on this table; Schema is read first, so the schema is guaranteed to exist.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    <XmlAttribute("Pk_ProfessorUfcd")> _
    Public Property Pk_ProfessorUfcd() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorUfcd)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ProfessorUfcd, value)
        End Set
    End Property

    <XmlAttribute("Fk_ModuloUfcdTurma")> _
    Public Property Fk_ModuloUfcdTurma() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_ModuloUfcdTurma)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ModuloUfcdTurma, value)
        End Set
    End Property

    <XmlAttribute("Fk_Professor")> _
    Public Property Fk_Professor() As Integer
        Get
            ' NULL reads back as 0 through GetValueOrDefault; check Fk_ProfessorHasValue to tell
            ' them apart.
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            ' Assigning an Integer always stores a value; only Fk_ProfessorHasValue can write
            ' NULL.
            SetColumnValue(Columns.Fk_Professor, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML serialization because it only reflects whether Fk_Professor holds a value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_ProfessorHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor).HasValue()
        End Get
        Set(ByVal value As Boolean)
            Dim isNull As Boolean = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor) Is Nothing
            ' False stores NULL. True stores 0 only when the column is NULL now and otherwise
            ' keeps the current value, so 9 set True stays 9.
            If Not value Then
                SetColumnValue(Columns.Fk_Professor, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.Fk_Professor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Inicio")> _
    Public Property Inicio() As String
        Get
            Return GetColumnValue(Of String)(Columns.Inicio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Inicio, value)
        End Set
    End Property

    <XmlAttribute("Fim")> _
    Public Property Fim() As String
        Get
            Return GetColumnValue(Of String)(Columns.Fim)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Fim, value)
        End Set
    End Property

    <XmlAttribute("Activo")> _
    Public Property Activo() As Boolean
        Get
            ' NULL reads as False; ActivoHasValue tells a stored False from an empty column.
            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo).GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Activo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ActivoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo).HasValue()
        End Get
        Set(ByVal value As Boolean)
            Dim isNull As Boolean = GetColumnValue(Of Nullable(Of Boolean))(Columns.Activo) Is Nothing
            ' False stores NULL; True stores False only when the column is NULL, and leaves a
            ' stored True or False as it is.
            If Not value Then
                SetColumnValue(Columns.Activo, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.Activo, False)
            End If
        End Set
    End Property

#End Region

#Region "ForeignKey Properties"

    Public Property ModuloUfcdTurma() As ModuloUfcdTurma
        Get
            ' Looks up the related ModuloUfcdTurma by Fk_ModuloUfcdTurma on every read; no copy is
            ' kept in this class.
            Return ModuloUfcdTurma.FetchByID(Me.Fk_ModuloUfcdTurma)
        End Get
        Set(ByVal value As ModuloUfcdTurma)
            ' Writes only the given object's key; value must not be Nothing, since its
            ' Pk_ModuloUfcdTurma is read.
            SetColumnValue("Fk_ModuloUfcdTurma", value.Pk_ModuloUfcdTurma)
        End Set
    End Property

#End Region

#Region "Utility Methods"

    ''' <summary>
    ''' Inserts a row built from the arguments; Fk_Professor and Activo always receive the passed
    ''' values, so NULL cannot be stored through this path.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_ModuloUfcdTurma As Integer, ByVal varFk_Professor As Integer, ByVal varInicio As String _
        , ByVal varFim As String, ByVal varActivo As Boolean)
        Dim item As New ProfessorUfcd()

        item.Fk_ModuloUfcdTurma = varFk_ModuloUfcdTurma

        item.Fk_Professor = varFk_Professor

        item.Inicio = varInicio

        item.Fim = varFim

        item.Activo = varActivo

        ' The name passed to Save comes from the current web request's user when one exists, and
        ' otherwise from the thread's current principal.
        If (Not System.Web.HttpContext.Current Is Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes over the row with key varPk_ProfessorUfcd without reading it first; all non-key
    ''' columns take the argument values.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ProfessorUfcd As Integer, ByVal varFk_ModuloUfcdTurma As Integer, ByVal varFk_Professor As Integer, ByVal varInicio As String _
        , ByVal varFim As String, ByVal varActivo As Boolean)
        Dim item As New ProfessorUfcd()

        item.Pk_ProfessorUfcd = varPk_ProfessorUfcd

        item.Fk_ModuloUfcdTurma = varFk_ModuloUfcdTurma

        item.Fk_Professor = varFk_Professor

        item.Inicio = varInicio

        item.Fim = varFim

        item.Activo = varActivo

        ' Resetting IsNew after the constructor's MarkNew turns the Save into an update of the row
        ' with this key.
        item.IsNew = False

        If (Not System.Web.HttpContext.Current Is Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Positional lookups into Schema.Columns; any change to the Add order in GetTableSchema has to
    ''' be mirrored here.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ProfessorUfcdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ModuloUfcdTurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property InicioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property FimColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ActivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property


#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Column names as shared strings, so properties refer to each column by one spelling.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' Visual Basic requires a structure to have an instance member; x meets that requirement
        ''' and holds nothing.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_ProfessorUfcd As String = "Pk_ProfessorUfcd"
        Public Shared Fk_ModuloUfcdTurma As String = "Fk_ModuloUfcdTurma"
        Public Shared Fk_Professor As String = "Fk_Professor"
        Public Shared Inicio As String = "Inicio"
        Public Shared Fim As String = "Fim"
        Public Shared Activo As String = "Activo"
    End Structure


#End Region

End Class
End Namespace
