' Maps the dbo.Arquivo table to an ActiveRecord class and a matching list class, through the
' provider named SubSonicProviderVencimentosP. Each constructor first runs SetSQLProps, which
' builds the column schema and registers it with the provider before any defaults or loading
' happen. Every later lookup, by column name or by position, then reads that one table
' description. The shared Insert and Update helpers fill a fresh record and save it under the
' current web user or thread principal. ArquivoCollection.Filter narrows a list that is already
' loaded, in memory, against its where clauses.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the Arquivo class.
''' </summary>
<Serializable()> _
Public Class ArquivoCollection
    Inherits ActiveList(Of Arquivo, ArquivoCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Removes, in place, each record that fails an Equals where clause and returns the same list,
    ''' not a copy. Clauses with any other comparison never remove a record. Example: with Distrito
    ''' values "AA", "BB", "AA" and one clause Distrito = "AA", only the middle record is removed.
    ''' </summary>
    Public Overloads Function Filter() As ArquivoCollection
        ' Walks from the last index down, so removing the current record does not shift the
        ' records still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim Arquivo As Arquivo = Me(i)
            For Each Wh As Where In wheres
                Dim found As Boolean = False
                ' Wh.ColumnName is looked up as a public property name of the record, ignoring
                ' case, so the property spelling and the database column name both match.
                Dim colValue As PropertyInfo = Arquivo.GetType().GetProperty(Wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If colValue.CanRead Then
                    Dim value As Object = colValue.GetValue(Arquivo, Nothing)
                    Select Case Wh.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares the boxed value together with its type. A
                            ' clause value of another type than the property, such as a Long 5
                            ' against the Integer Id_Arquivo 5, counts as a mismatch.
                            If Not Object.Equals(value, Wh.ParameterValue) Then
                                found = True
                            End If
                    End Select
                End If
                If found Then
                    Me.Remove(Arquivo)
                    ' Once one clause fails, the record is gone, so the remaining clauses are not
                    ' checked against it.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the Arquivo table.
''' </summary>
<Serializable()> _
Public Class Arquivo
    Inherits ActiveRecord(Of Arquivo)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a blank record for insertion: schema first, then column defaults, then marked new so
    ''' that Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With useDatabaseDefaults False, no defaults are applied at all, unlike the parameterless
    ''' constructor. Either way the record is marked new.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        SetSQLProps()
        If (useDatabaseDefaults) Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key, ID_Arquivo, equals keyID, after the schema and defaults are
    ''' in place.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any column instead of the key. columnName is a database column name as listed in
    ''' Columns.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

    ''' <summary>
    ''' Shadows the base schema accessor so that static callers, such as CreateQuery and the column
    ''' properties, can reach the table before any instance exists. The first access builds the
    ''' schema.
    ''' </summary>
    Public Shared Shadows ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' The body runs only while the base class reports the schema as uninitialized. The order of
    ''' the Columns.Add calls fixes positions 0 to 2, which the Table Struct properties read, so
    ''' reordering here changes what those properties return.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("Arquivo", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns
            Dim idArquivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            idArquivo.ColumnName = "ID_Arquivo"
            idArquivo.DataType = DbType.Int32
            idArquivo.MaxLength = 0
            ' The key is generated by the database, which is why Insert never sets it.
            idArquivo.AutoIncrement = True
            idArquivo.IsNullable = False
            idArquivo.IsPrimaryKey = True
            idArquivo.IsForeignKey = False
            idArquivo.IsReadOnly = False

            schemaTable.Columns.Add(idArquivo)

            Dim Distrito As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            Distrito.ColumnName = "Distrito"
            Distrito.DataType = DbType.String
            Distrito.MaxLength = 2
            Distrito.AutoIncrement = False
            Distrito.IsNullable = True
            Distrito.IsPrimaryKey = False
            Distrito.IsForeignKey = False
            Distrito.IsReadOnly = False

            schemaTable.Columns.Add(Distrito)

            Dim Descr As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            Descr.ColumnName = "Descr"
            Descr.DataType = DbType.String
            Descr.MaxLength = 21
            Descr.AutoIncrement = False
            Descr.IsNullable = True
            Descr.IsPrimaryKey = False
            Descr.IsForeignKey = False
            Descr.IsReadOnly = False

            schemaTable.Columns.Add(Descr)

            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("Arquivo", schemaTable)
        End If
    End Sub


    ''' <summary>
    ''' Starts a SubSonic Query over this table, building the schema on first use.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#Region "Props"
    <XmlAttribute("Id_Arquivo")> _
    Public Property Id_Arquivo() As Integer
        Get
            ' Reads the value by its database column name from Columns, so renaming the property
            ' leaves the mapping unchanged.
            Return GetColumnValue(Of Integer)(Columns.Id_Arquivo)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Id_Arquivo, value)
        End Set
    End Property

    <XmlAttribute("Distrito")> _
    Public Property Distrito() As String
        Get
            Return GetColumnValue(Of String)(Columns.Distrito)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Distrito, value)
        End Set
    End Property

    <XmlAttribute("Descr")> _
    Public Property Descr() As String
        Get
            Return GetColumnValue(Of String)(Columns.Descr)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Descr, value)
        End Set
    End Property

#End Region

#Region "Inserir Rapido"
    ''' <summary>
    ''' Inserts one row without an ID_Arquivo, which the database assigns. The name given to Save is
    ''' the request's user inside ASP.NET, otherwise the thread principal's name.
    ''' </summary>
    Public Shared Sub Insert(varDistrito As String, varDescr As String)
        Dim item As New Arquivo()

        item.Distrito = varDistrito
        item.Descr = varDescr

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Atualizar Rapido"
    ''' <summary>
    ''' Writes every column of the row with key varId_Arquivo without loading that row first.
    ''' Clearing IsNew makes Save issue an update for that key rather than an insert.
    ''' </summary>
    Public Shared Sub Update(varId_Arquivo as Integer,varDistrito As String, varDescr As String)
        Dim item As New Arquivo()

        item.Id_Arquivo = varId_Arquivo
        item.Distrito = varDistrito
        item.Descr = varDescr

        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Table Struct"
    ''' <summary>
    ''' Position 0 holds only while ID_Arquivo is the first column added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Id_ArquivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property DistritoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DescrColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used by the property accessors; these are the spellings to
    ''' use with LoadByParam or in where clauses.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance field; this one carries no
        ''' data.
        ''' </summary>
        Dim x As Integer
        Public Shared Id_Arquivo As String = "ID_Arquivo"
        Public Shared Distrito As String = "Distrito"
        Public Shared Descr As String = "Descr"
    End Structure

#End Region

End Class
End Namespace
