' Maps rows of table M_CargaHorariaProfessor onto a SubSonic ActiveRecord, and also provides an
' in-memory list of those records. Each row links a turma, a disciplina and a professor and holds
' a Double CargaHoraria. The record's schema is built once, on the first construction or the first
' read of Schema, and is registered with provider SubSonicProviderEFA. For that reason every
' constructor calls SetSQLProps before it sets defaults or loads data. Properties read and write
' values by the column names in Columns, while the typed column properties pick columns by their
' position in the schema.
Option Strict Off

Imports System
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities


Namespace LorroTix.DALEducacaoFormacaoAdultos
'''<summary>
'''  Controller class for M_CargaHorariaProfessor
'''</summary>
<Serializable()> _
Public Class CargaHorariaProfessorCollection
    Inherits ActiveList(Of CargaHorariaProfessor, CargaHorariaProfessorCollection)

    ''' <summary>
    ''' Narrows the list in place by its own where conditions and returns the same instance. An item
    ''' stays only if it passes every Equals condition, so the conditions combine as an AND. For
    ''' example, with a single where Fk_Turma = 3, an item whose Fk_Turma is 5 is removed and one
    ''' whose Fk_Turma is 3 is kept.
    ''' </summary>
    Public Function Filter() As CargaHorariaProfessorCollection
        ' Walks from the last index down so that removing an item does not shift the positions of
        ' items still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As CargaHorariaProfessor = Me(i)
            For Each col As SubSonic.Where In Me.wheres
                Dim remove As Boolean = False
                ' The where's column name is looked up as a property name on the record, so it
                ' must match one of the properties below exactly.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName)
                If pi.CanRead Then
                    Dim value As Object = pi.GetValue(item, Nothing)
                    ' Only Equals conditions are tested; a where with any other comparison never
                    ' removes an item.
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares boxed values by type as well as by value, so
                            ' the parameter must have the property's own type: an Integer 3 does
                            ' not equal a Long 3.
                            If Not Object.Equals(value, col.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' One failed condition is enough, so the remaining wheres are skipped for this
                    ' item.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function


End Class

''' <summary>
''' Active record for one row; an instance is either created new with defaults or loaded by key or
''' by a column value.
''' </summary>
<Serializable()> _
 Public Class CargaHorariaProfessor
    Inherits ActiveRecord(Of CargaHorariaProfessor)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a new unsaved record with the SetDefaults values applied; Insert relies on this
    ''' constructor.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is False no defaults are applied at all, not even SetDefaults; when
    ''' True, ForceDefaults is used instead.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key Pk_CargaHorariaProfessor matches keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by the value of the named column; columnName should be one of the names in
    ''' Columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Must run before any column value is touched, since the properties resolve their columns
    ''' through the schema that it registers.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema on demand when it is not yet set, so shared members such as CreateQuery
    ''' and the typed columns work before any instance exists.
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
        ' The guard keeps the schema from being built and registered more than once.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("M_CargaHorariaProfessor", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_CargaHorariaProfessor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_CargaHorariaProfessor.ColumnName = "Pk_CargaHorariaProfessor"
            colvarPk_CargaHorariaProfessor.DataType = DbType.Int32
            colvarPk_CargaHorariaProfessor.MaxLength = 0
            ' Marked auto-increment, so the database supplies the key and Insert never sets it.
            colvarPk_CargaHorariaProfessor.AutoIncrement = True
            colvarPk_CargaHorariaProfessor.IsNullable = False
            colvarPk_CargaHorariaProfessor.IsPrimaryKey = True
            colvarPk_CargaHorariaProfessor.IsForeignKey = False
            colvarPk_CargaHorariaProfessor.IsReadOnly = False
            schema.Columns.Add(colvarPk_CargaHorariaProfessor)

            Dim colvarFk_Turma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Turma.ColumnName = "Fk_Turma"
            colvarFk_Turma.DataType = DbType.Int32
            colvarFk_Turma.MaxLength = 0
            colvarFk_Turma.AutoIncrement = False
            colvarFk_Turma.IsNullable = False
            colvarFk_Turma.IsPrimaryKey = False
            colvarFk_Turma.IsForeignKey = False
            colvarFk_Turma.IsReadOnly = False
            schema.Columns.Add(colvarFk_Turma)

            Dim colvarFk_Disciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Disciplina.ColumnName = "Fk_Disciplina"
            colvarFk_Disciplina.DataType = DbType.Int32
            colvarFk_Disciplina.MaxLength = 0
            colvarFk_Disciplina.AutoIncrement = False
            colvarFk_Disciplina.IsNullable = False
            colvarFk_Disciplina.IsPrimaryKey = False
            colvarFk_Disciplina.IsForeignKey = False
            colvarFk_Disciplina.IsReadOnly = False
            schema.Columns.Add(colvarFk_Disciplina)

            Dim colvarFk_Professor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Professor.ColumnName = "Fk_Professor"
            colvarFk_Professor.DataType = DbType.Int32
            colvarFk_Professor.MaxLength = 0
            colvarFk_Professor.AutoIncrement = False
            colvarFk_Professor.IsNullable = False
            colvarFk_Professor.IsPrimaryKey = False
            colvarFk_Professor.IsForeignKey = False
            colvarFk_Professor.IsReadOnly = False
            schema.Columns.Add(colvarFk_Professor)

            Dim colvarCargaHoraria As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCargaHoraria.ColumnName = "CargaHoraria"
            ' The only non-integer column; the CargaHoraria property reads it as Double.
            colvarCargaHoraria.DataType = DbType.Double
            colvarCargaHoraria.MaxLength = 0
            colvarCargaHoraria.AutoIncrement = False
            colvarCargaHoraria.IsNullable = False
            colvarCargaHoraria.IsPrimaryKey = False
            colvarCargaHoraria.IsForeignKey = False
            colvarCargaHoraria.IsReadOnly = False
            schema.Columns.Add(colvarCargaHoraria)

            ' Stored as the class schema and then registered with the provider under the table
            ' name, so queries built later through the provider can resolve this table.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEFA").AddSchema("M_CargaHorariaProfessor", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a Query bound to this table's schema, building the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' Serialized as an XML attribute of the same name; each property below gets and sets its value
    ''' through the column name held in Columns.
    ''' </summary>
    <XmlAttribute("Pk_CargaHorariaProfessor")> _
    Public Property Pk_CargaHorariaProfessor() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_CargaHorariaProfessor)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_CargaHorariaProfessor, value)
        End Set
    End Property

    <XmlAttribute("Fk_Turma")> _
    Public Property Fk_Turma() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Turma)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Turma, value)
        End Set
    End Property

    <XmlAttribute("Fk_Disciplina")> _
    Public Property Fk_Disciplina() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Disciplina)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Disciplina, value)
        End Set
    End Property

    <XmlAttribute("Fk_Professor")> _
    Public Property Fk_Professor() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Professor)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Professor, value)
        End Set
    End Property

    <XmlAttribute("CargaHoraria")> _
    Public Property CargaHoraria() As Double
        Get
            Return GetColumnValue(Of Double)(Columns.CargaHoraria)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.CargaHoraria, value)
        End Set
    End Property

#End Region




#Region "Inserts, Updates, and Deletes"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Turma As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_Professor As Integer, ByVal varCargaHoraria As Double)
        ' Created through the parameterless constructor, so the record is marked new, Save inserts
        ' a row and the key comes from the database.
        Dim item As New CargaHorariaProfessor()

        item.Fk_Turma = varFk_Turma

        item.Fk_Disciplina = varFk_Disciplina

        item.Fk_Professor = varFk_Professor

        item.CargaHoraria = varCargaHoraria

        ' Records the saving user: the request's user name inside an HTTP request, otherwise the
        ' name of the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_CargaHorariaProfessor As Integer, ByVal varFk_Turma As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_Professor As Integer, ByVal varCargaHoraria As Double)
        ' No row is loaded first; every column is taken from the arguments, so each stored value
        ' is overwritten by what is passed in.
        Dim item As New CargaHorariaProfessor()

        item.Pk_CargaHorariaProfessor = varPk_CargaHorariaProfessor
			
        item.Fk_Turma = varFk_Turma

        item.Fk_Disciplina = varFk_Disciplina

        item.Fk_Professor = varFk_Professor

        item.CargaHoraria = varCargaHoraria

        ' Clearing IsNew makes Save update the row matched by Pk_CargaHorariaProfessor instead of
        ' inserting a new one.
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
    ''' Each typed column property returns a schema column by position, so it stays correct only
    ''' while GetTableSchema adds the columns in this order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_CargaHorariaProfessorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property


    Public Shared ReadOnly Property CargaHorariaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property


#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names as shared strings for the property accessors and for building
    ''' queries.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A VB structure must declare at least one instance member; this field serves only that
        ''' need.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_CargaHorariaProfessor As String = "Pk_CargaHorariaProfessor"
        Public Shared Fk_Turma As String = "Fk_Turma"
        Public Shared Fk_Disciplina As String = "Fk_Disciplina"
        Public Shared Fk_Professor As String = "Fk_Professor"
        Public Shared CargaHoraria As String = "CargaHoraria"

    End Structure

#End Region
End Class
End Namespace
