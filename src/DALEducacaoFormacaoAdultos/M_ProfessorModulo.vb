' Maps the M_ProfessorModulo table of the SubSonicProviderEFA provider to the ActiveRecord class
' ProfessorModulo and its ActiveList collection. Every constructor and shared accessor first makes
' sure the table schema is built and registered with the provider, so loads, queries and saves can
' resolve the table and its six columns. Typed properties read and write values through the column
' names held in Columns, while the typed column accessors return the same columns by position. The
' collection's Filter prunes items already loaded in memory against its where list, and the shared
' Insert and Update helpers save a row built from plain arguments.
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
''' Strongly-typed collection for the ProfessorModulo class.
''' </summary>
' <remarks>
' This object is an ActiveRecord collection - meaning it can be saved to the database as a whole collection
' Any and all database commands can be applied to this collection
' All initial loading is done ad-hoc, using a var loader interface...use the Where property to add 
' your own where statements about the data
' </remarks>
<Serializable()> _
Partial Public Class ProfessorModuloCollection
    Inherits ActiveList(Of ProfessorModulo, ProfessorModuloCollection)

    ''' <summary>
    ''' Removes, in place, each loaded item whose property value differs from a where's
    ''' ParameterValue, so the items left satisfy all wheres together. No database query runs; only
    ''' items already in the list are examined. Example: items with Fk_ModuloTurma 4, 7 and 4 and a
    ''' single where on Fk_ModuloTurma with value 4 leave the two items holding 4.
    ''' </summary>
    Public Function Filter() As ProfessorModuloCollection
        ' Walks from the last index down to 0, so removing the current item does not shift the
        ' positions still to be visited.
        For i As Integer = (Me.Count - 1) To 0 Step -1
            Dim item As ProfessorModulo = Me(i)
            ' The wheres act as a logical AND: the first one an item fails drops it, and the
            ' remaining wheres are not checked.
            For Each wt As Where In wheres
                Dim bMatch As Boolean = False
                Select Case wt.ColumnName
                    Case Else
                        ' Each where's ColumnName must equal a public property name of
                        ' ProfessorModulo. A value read as Nothing matches only a Nothing
                        ' ParameterValue.
                        Dim propInfo As Reflection.PropertyInfo = GetType(ProfessorModulo).GetProperty(wt.ColumnName)
                        If propInfo.CanRead Then
                            Dim val As Object = propInfo.GetValue(item, Nothing)
                            ' Every Comparison kind falls into Case Else here, so each where is
                            ' evaluated as equality whatever its Comparison value is.
                            Select Case wt.Comparison
                                Case Else
                                    ' Object.Equals compares the boxed values including their
                                    ' type, so a ParameterValue of 4 as Long does not equal a
                                    ' property value of 4 as Integer. bMatch set here means the
                                    ' item fails this where.
                                    If Not Object.Equals(val, wt.ParameterValue) Then
                                        bMatch = True
                                    End If
                            End Select
                        End If
                End Select
                If bMatch Then
                    ' Exit For leaves the where loop at once, because the item is gone and later
                    ' wheres would only test a removed item.
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' Returns this same collection, now possibly shorter, so the call can be chained.
        Return Me
    End Function
End Class
''' <summary>
''' This is an ActiveRecord class which wraps the M_ProfessorModulo table.
''' </summary>
<Serializable()> _
Partial Public Class ProfessorModulo
    Inherits ActiveRecord(Of ProfessorModulo)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a new, unsaved record in a fixed order: schema first, then column defaults, then the
    ''' new-record mark, so a later Save inserts.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Like the parameterless constructor, but True applies ForceDefaults instead of SetDefaults,
    ''' and False applies no defaults at all before MarkNew.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Gives the parameterless and loading constructors one shared default step.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key equals keyID. The schema has to exist before the load runs,
    ''' and MarkNew is not called, unlike the constructors that build a new record.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the record matching a single column equality; columnName is a table column name such
    ''' as those held in Columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor and the Schema property come through here; it only delegates to
    ''' GetTableSchema, which does nothing once the schema is set up.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessors"

    ''' <summary>
    ''' Builds the schema on first use while BaseSchema is still Nothing, so shared members such as
    ''' CreateQuery and the typed column accessors work before any instance exists.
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
        ' IsSchemaInitialized guards the build, so the columns are created and registered once
        ' rather than on every constructor call.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("M_ProfessorModulo", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkProfessorModulo As New TableSchema.TableColumn(schema)
            ' The database fills this key on insert (AutoIncrement), which is why Insert never
            ' sets Pk_ProfessorModulo.
            colvarPkProfessorModulo.ColumnName = "Pk_ProfessorModulo"
            colvarPkProfessorModulo.DataType = DbType.Int32
            colvarPkProfessorModulo.MaxLength = 0
            colvarPkProfessorModulo.AutoIncrement = True
            colvarPkProfessorModulo.IsNullable = False
            colvarPkProfessorModulo.IsPrimaryKey = True
            colvarPkProfessorModulo.IsForeignKey = False
            colvarPkProfessorModulo.IsReadOnly = False
            ' Columns are added in a fixed order that the typed column accessors depend on:
            ' Pk_ProfessorModulo 0, Fk_ModuloTurma 1, Fk_Professor 2, Inicio 3, Fim 4, Activo 5.
            schema.Columns.Add(colvarPkProfessorModulo)

            Dim colvarFkModuloTurma As New TableSchema.TableColumn(schema)
            colvarFkModuloTurma.ColumnName = "Fk_ModuloTurma"
            colvarFkModuloTurma.DataType = DbType.Int32
            colvarFkModuloTurma.MaxLength = 0
            colvarFkModuloTurma.AutoIncrement = False
            colvarFkModuloTurma.IsNullable = False
            colvarFkModuloTurma.IsPrimaryKey = False
            colvarFkModuloTurma.IsForeignKey = True
            colvarFkModuloTurma.IsReadOnly = False
            ' Links the column to M_ModuloTurma, the table behind the ModuloTurma property further
            ' down.
            colvarFkModuloTurma.ForeignKeyTableName = "M_ModuloTurma"
            schema.Columns.Add(colvarFkModuloTurma)

            Dim colvarFkProfessor As New TableSchema.TableColumn(schema)
            colvarFkProfessor.ColumnName = "Fk_Professor"
            colvarFkProfessor.DataType = DbType.Int32
            colvarFkProfessor.MaxLength = 0
            colvarFkProfessor.AutoIncrement = False
            ' Nullable, which is why Fk_Professor is paired with Fk_ProfessorHasValue to tell NULL
            ' apart from 0.
            colvarFkProfessor.IsNullable = True
            colvarFkProfessor.IsPrimaryKey = False
            colvarFkProfessor.IsForeignKey = False
            colvarFkProfessor.IsReadOnly = False
            schema.Columns.Add(colvarFkProfessor)

            Dim colvarInicio As New TableSchema.TableColumn(schema)
            colvarInicio.ColumnName = "Inicio"
            colvarInicio.DataType = DbType.AnsiString
            ' Inicio and Fim are non-null text columns of declared length 50 rather than date
            ' columns, so any date or time they carry is held as a string.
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
            ' Nullable boolean, surfaced through the Activo and ActivoHasValue pair.
            colvarActivo.IsNullable = True
            colvarActivo.IsPrimaryKey = False
            colvarActivo.IsForeignKey = False
            colvarActivo.IsReadOnly = False
            schema.Columns.Add(colvarActivo)

            ' Storing the schema in BaseSchema is what makes the Schema property skip a rebuild on
            ' later calls.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEFA").AddSchema("M_ProfessorModulo", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a query bound to this table; going through Schema guarantees the schema is built
    ''' first.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    <XmlAttribute("Pk_ProfessorModulo")> _
    Public Property Pk_ProfessorModulo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorModulo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ProfessorModulo, value)
        End Set
    End Property

    <XmlAttribute("Fk_ModuloTurma")> _
    Public Property Fk_ModuloTurma() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_ModuloTurma)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ModuloTurma, value)
        End Set
    End Property

    <XmlAttribute("Fk_Professor")> _
    Public Property Fk_Professor() As Integer
        Get
            ' A NULL Fk_Professor reads back as 0, so this value alone cannot tell an empty column
            ' from a stored zero; Fk_ProfessorHasValue can.
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            ' Any Integer assigned here writes a value and never NULL; clearing the column goes
            ' through Fk_ProfessorHasValue.
            SetColumnValue(Columns.Fk_Professor, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this helper out of XML output, since it mirrors Fk_Professor rather than
    ''' holding a column of its own.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_ProfessorHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor).HasValue()
        End Get
        Set(ByVal value As Boolean)
            Dim isNull As Boolean = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor) Is Nothing
            ' False writes NULL. True writes 0 only when the column is NULL now and leaves a
            ' present value alone: Fk_Professor 12 set True stays 12, while NULL set True becomes
            ' 0.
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
            ' A NULL Activo reads back as False; ActivoHasValue tells the two cases apart.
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
            ' Same rule as Fk_ProfessorHasValue: False writes NULL, True on a NULL column writes
            ' False, and True on a set column changes nothing.
            If Not value Then
                SetColumnValue(Columns.Activo, Nothing)
            ElseIf value And isNull Then
                SetColumnValue(Columns.Activo, False)
            End If
        End Set
    End Property

#End Region

#Region "ForeignKey Properties"

    Public Property ModuloTurma() As ModuloTurma
        Get
            ' Fetches the related row by Fk_ModuloTurma on every read; nothing is cached in this
            ' class.
            Return ModuloTurma.FetchByID(Me.Fk_ModuloTurma)
        End Get
        Set(ByVal value As ModuloTurma)
            ' Copies only the key of the given object into Fk_ModuloTurma; value must not be
            ' Nothing, since its Pk_ModuloTurma is read.
            SetColumnValue("Fk_ModuloTurma", value.Pk_ModuloTurma)
        End Set
    End Property

#End Region

#Region "Utility Methods"

    ''' <summary>
    ''' Creates and saves a new row from the arguments. Fk_Professor and Activo always receive the
    ''' passed values, so this path cannot store NULL in them, and the key comes from the database.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_ModuloTurma As Integer, ByVal varFk_Professor As Integer, ByVal varInicio As String _
        , ByVal varFim As String, ByVal varActivo As Boolean)
        Dim item As New ProfessorModulo()

        item.Fk_ModuloTurma = varFk_ModuloTurma

        item.Fk_Professor = varFk_Professor

        item.Inicio = varInicio

        item.Fim = varFim

        item.Activo = varActivo

        ' The name passed to Save is the web request's user when code runs inside a request, and
        ' otherwise the current thread principal's name.
        If (Not System.Web.HttpContext.Current Is Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the row with key varPk_ProfessorModulo without loading it first; every non-key
    ''' column is set from the arguments, so each takes the passed value.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ProfessorModulo As Integer, ByVal varFk_ModuloTurma As Integer, ByVal varFk_Professor As Integer, ByVal varInicio As String _
        , ByVal varFim As String, ByVal varActivo As Boolean)
        Dim item As New ProfessorModulo()

        item.Pk_ProfessorModulo = varPk_ProfessorModulo

        item.Fk_ModuloTurma = varFk_ModuloTurma

        item.Fk_Professor = varFk_Professor

        item.Inicio = varInicio

        item.Fim = varFim

        item.Activo = varActivo

        ' Clearing IsNew after the constructor's MarkNew makes Save update the row with this key
        ' instead of inserting a new one.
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
    ''' The typed column accessors index Schema.Columns by position, so each is correct only while
    ''' GetTableSchema adds the columns in the same order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ProfessorModuloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ModuloTurmaColumn() As TableSchema.TableColumn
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
    ''' Keeps each column name as a shared string, so the properties and callers spell every name in
    ''' one place.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic structure has to declare at least one instance member; x exists only to
        ''' meet that rule.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_ProfessorModulo As String = "Pk_ProfessorModulo"
        Public Shared Fk_ModuloTurma As String = "Fk_ModuloTurma"
        Public Shared Fk_Professor As String = "Fk_Professor"
        Public Shared Inicio As String = "Inicio"
        Public Shared Fim As String = "Fim"
        Public Shared Activo As String = "Activo"
    End Structure


#End Region

End Class
End Namespace
