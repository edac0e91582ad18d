' Gives the ME_CursosCEF_Efa_Profissional table, made of two nullable text columns, a SubSonic
' record class and a typed list. Neither column is flagged as a primary key in the schema built
' here. The schema is built and registered with the provider once, on the first constructor call
' or Schema access. Properties map straight onto the two columns, and the static Insert and Update
' helpers fill a new record and save it under the current user's name.
Imports System
Imports SubSonic
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the Me_CursosCEF_Efa_Profissional class.
''' </summary>
<Serializable()> _
Public Class Me_CursosCEF_Efa_ProfissionalCollection
    Inherits ActiveList(Of Me_CursosCEF_Efa_Profissional, Me_CursosCEF_Efa_ProfissionalCollection)
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Removes the items that fail any stored equality condition from this list and returns the
    ''' list itself. Only the Equals comparison has an effect.
    ''' </summary>
    Public Function Filter() As Me_CursosCEF_Efa_ProfissionalCollection
        ' Iterating from the end means a removal never changes the position of an item still to be
        ' examined.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Me_CursosCEF_Efa_Profissional = Me(i)
            For Each where As Where In wheres
                Dim remove As Boolean = False
                ' Without binding flags, the property name must match exactly, including case. For
                ' example, "criterio" finds no property, pi is Nothing, and the next line throws.
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case where.Comparison
                        Case Comparison.Equals
                            ' Object.Equals treats a null column and an empty string as different,
                            ' so only a condition value of Nothing matches a null Criterio.
                            If Not Object.Equals(val, where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                ' After a removal, the item's remaining conditions are skipped.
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
''' This is an ActiveRecord class which wraps the ME_CursosCEF_Efa_Profissional table.
''' </summary>
<Serializable()> _
Public Partial Class Me_CursosCEF_Efa_Profissional
    Inherits ActiveRecord(Of Me_CursosCEF_Efa_Profissional)
#Region ".ctors and Default Settings"
    ''' <summary>
    ''' The schema is set up before the defaults are applied, and the record is marked new so Save
    ''' inserts.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Database defaults are applied only when True is passed; otherwise no defaults are set.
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

    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region


#Region "Schema Accessor"
    ''' <summary>
    ''' Builds the schema the first time it is needed, so static members work without any record
    ''' instance.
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
        ' This check ensures the schema is created and registered with the provider only once.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("ME_CursosCEF_Efa_Profissional", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarCodCursoCEF As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodCursoCEF.ColumnName = "CodCursoCEF"
            colvarCodCursoCEF.DataType = DbType.AnsiString
            colvarCodCursoCEF.MaxLength = 50
            colvarCodCursoCEF.AutoIncrement = false
            ' Like Criterio, this column is nullable and is not marked as the primary key.
            colvarCodCursoCEF.IsNullable = true
            colvarCodCursoCEF.IsPrimaryKey = false
            colvarCodCursoCEF.IsForeignKey = false
            colvarCodCursoCEF.IsReadOnly = false

            schema.Columns.Add(colvarCodCursoCEF)

            Dim colvarCriterio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCriterio.ColumnName = "Criterio"
            colvarCriterio.DataType = DbType.AnsiString
            colvarCriterio.MaxLength = 150
            colvarCriterio.AutoIncrement = false
            colvarCriterio.IsNullable = true
            colvarCriterio.IsPrimaryKey = false
            colvarCriterio.IsForeignKey = false
            colvarCriterio.IsReadOnly = false

            schema.Columns.Add(colvarCriterio)

            BaseSchema = schema
            ' Add this schema to the provider.
            ' So we can query it later.
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("ME_CursosCEF_Efa_Profissional", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region


#Region "Properties"

    <XmlAttribute("CodCursoCEF")> _
    Public Property CodCursoCEF() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodCursoCEF)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodCursoCEF, value)
        End Set
    End Property

    <XmlAttribute("Criterio")> _
    Public Property Criterio() As String
        Get
            Return GetColumnValue(Of String)(Columns.Criterio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Criterio, value)
        End Set
    End Property


#End Region

#Region "Inserts and Updates"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varCodCursoCEF As String, ByVal varCriterio As String)
        ' The new record is marked new, so Save inserts a row with both values.
        Dim item As New Me_CursosCEF_Efa_Profissional()

        item.CodCursoCEF = varCodCursoCEF

        item.Criterio = varCriterio

        ' The audit name passed to Save is the web user's name during a request and the thread
        ' principal's name otherwise.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varCodCursoCEF As String, ByVal varCriterio As String)
        Dim item As New Me_CursosCEF_Efa_Profissional()

        item.CodCursoCEF = varCodCursoCEF

        item.Criterio = varCriterio

        ' Clearing IsNew makes Save run as an update rather than an insert.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Columns Struct"
    Public Shared ReadOnly Property CodCursoCEFColumn() As TableSchema.TableColumn
        Get
            ' Indexes 0 and 1 follow the order of the Add calls in GetTableSchema, so that order
            ' must be kept.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property CriterioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Structure Columns
        ''' <summary>
        ''' This field exists only because a Visual Basic structure must declare at least one
        ''' instance member.
        ''' </summary>
        Dim x As Integer
        Public Shared CodCursoCEF As String = "CodCursoCEF"
        Public Shared Criterio As String = "Criterio"
    End Structure

#End Region

End Class
End Namespace
