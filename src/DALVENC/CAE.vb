' Maps the dbo.CAE table to the Cae ActiveRecord class and its list class through the provider
' SubSonicProviderVencimentosP. Unlike Arquivo and Bp_Banco, the primary key ID is the last of
' four columns. ID_CAE and ID_DRE are nullable 16-bit numbers, each exposed as a Short that reads
' 0 for null, plus a companion HasValue flag that reads or sets the null state. The text column
' CAE surfaces as the property CaeX, which Filter takes into account when it matches where clauses
' by name. Insert and Update save a fully filled record under the current user's name.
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
''' Strongly-typed collection for the Cae class.
''' </summary>
<Serializable()> _
Public Class CaeCollection
    Inherits ActiveList(Of Cae, CaeCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Keeps only the records that equal every Equals clause; clauses with another comparison have
    ''' no effect. Example: for the clause CAE = "A1", no property is named CAE, so "CAEX" is tried,
    ''' finds CaeX, and each record's CaeX is compared with "A1".
    ''' </summary>
    Public Overloads Function Filter() As CaeCollection
        ' Runs backward so that removals do not shift the indices still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim Cae As Cae = Me(i)
            For Each Wh As Where In wheres
                Dim found As Boolean = False
                Dim colValue As PropertyInfo = Cae.GetType().GetProperty(Wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                ' A column named like its class, such as CAE, is the property CaeX.
                If colValue Is Nothing Then colValue = Cae.GetType().GetProperty(Wh.ColumnName & "X", BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If colValue.CanRead Then
                    Dim value As Object = colValue.GetValue(Cae, Nothing)
                    Select Case Wh.Comparison
                        Case Comparison.Equals
                            ' Id_Cae and Id_Dre report 0 for a null column. So a clause Id_Cae =
                            ' 0, given as a Short, keeps both the null rows and the zero rows.
                            If Not Object.Equals(value, Wh.ParameterValue) Then
                                found = True
                            End If
                    End Select
                End If
                If found Then
                    Me.Remove(Cae)
                    ' Leaves the clause loop, because the record is already removed.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the CAE table.
''' </summary>
<Serializable()> _
Public Class Cae
    Inherits ActiveRecord(Of Cae)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Prepares a blank record that Save will insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips SetDefaults. When useDatabaseDefaults is True, the database defaults are forced
    ''' instead.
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
    ''' Loads by the primary key ID, not by ID_CAE.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by one column's value, using a database name from Columns, such as "ID_DRE".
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
    ''' Gives static members the schema without needing an instance; it is built on first access.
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
    ''' Adds ID_CAE, CAE, ID_DRE and then ID. Those positions 0 to 3 are what the Table Struct
    ''' properties return, so the key sits at index 3.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("CAE", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns
            Dim idCae As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            idCae.ColumnName = "ID_CAE"
            ' ID_CAE is a nullable Int16 and is not the key. It is read through Id_Cae and
            ' Id_CaeHasValue.
            idCae.DataType = DbType.Int16
            idCae.MaxLength = 0
            idCae.AutoIncrement = False
            idCae.IsNullable = True
            idCae.IsPrimaryKey = False
            idCae.IsForeignKey = False
            idCae.IsReadOnly = False

            schemaTable.Columns.Add(idCae)

            Dim Cae As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            Cae.ColumnName = "CAE"
            Cae.DataType = DbType.String
            Cae.MaxLength = 34
            Cae.AutoIncrement = False
            Cae.IsNullable = True
            Cae.IsPrimaryKey = False
            Cae.IsForeignKey = False
            Cae.IsReadOnly = False

            schemaTable.Columns.Add(Cae)

            Dim idDre As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            idDre.ColumnName = "ID_DRE"
            idDre.DataType = DbType.Int16
            idDre.MaxLength = 0
            idDre.AutoIncrement = False
            idDre.IsNullable = True
            idDre.IsPrimaryKey = False
            idDre.IsForeignKey = False
            idDre.IsReadOnly = False

            schemaTable.Columns.Add(idDre)

            Dim idCol As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            idCol.ColumnName = "ID"
            idCol.DataType = DbType.Int32
            idCol.MaxLength = 0
            ' ID is the auto-numbered primary key even though it comes last. Insert leaves it for
            ' the database to assign.
            idCol.AutoIncrement = True
            idCol.IsNullable = False
            idCol.IsPrimaryKey = True
            idCol.IsForeignKey = False
            idCol.IsReadOnly = False

            schemaTable.Columns.Add(idCol)

            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("CAE", schemaTable)
        End If
    End Sub


    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#Region "Props"
    <XmlAttribute("Id_Cae")> _
    Public Property Id_Cae() As Short
        Get
            ' A null column reads as 0, so only Id_CaeHasValue can tell null from a stored 0.
            Return If(GetColumnValue(Of Nullable(Of Short))(Columns.Id_Cae), CType(0, Int16))
        End Get
        Set(value As Short)
            SetColumnValue(Columns.Id_Cae, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False writes null. Setting True writes 0 only when the column is null and leaves an
    ''' existing value alone. Example: with Id_Cae null, setting True makes Id_Cae read 0 and this
    ''' flag read True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Id_CaeHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Short))(Columns.Id_Cae).HasValue
        End Get
        Set(value As Boolean)
            Dim iValue As Nullable(Of Short) = GetColumnValue(Of Nullable(Of Short))(Columns.Id_Cae)
            If (Not value) Then
                SetColumnValue(Columns.Id_Cae, Nothing)
            ElseIf value And Not iValue.HasValue Then
                SetColumnValue(Columns.Id_Cae, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CaeX")> _
    Public Property CaeX() As String
        Get
            ' Reads the column CAE, which the Columns structure names CaeX.
            Return GetColumnValue(Of String)(Columns.CaeX)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CaeX, value)
        End Set
    End Property

    <XmlAttribute("Id_Dre")> _
    Public Property Id_Dre() As Short
        Get
            ' Like Id_Cae, a null ID_DRE reads as 0.
            Return If(GetColumnValue(Of Nullable(Of Short))(Columns.Id_Dre), CType(0, Int16))
        End Get
        Set(value As Short)
            SetColumnValue(Columns.Id_Dre, value)
        End Set
    End Property
    ''' <summary>
    ''' Handles null for ID_DRE the same way Id_CaeHasValue does for ID_CAE.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Id_DreHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Short))(Columns.Id_Dre).HasValue
        End Get
        Set(value As Boolean)
            Dim iValue As Nullable(Of Short) = GetColumnValue(Of Nullable(Of Short))(Columns.Id_Dre)
            If (Not value) Then
                SetColumnValue(Columns.Id_Dre, Nothing)
            ElseIf value And Not iValue.HasValue Then
                SetColumnValue(Columns.Id_Dre, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

#End Region

#Region "Inserir Rapido"
    ''' <summary>
    ''' Always assigns both numbers, so a row inserted here has ID_CAE and ID_DRE set, 0 included,
    ''' and never null. ID is left for the database.
    ''' </summary>
    Public Shared Sub Insert(varId_Cae As Short, varCaeX As String, varId_Dre As Short)
        Dim item As New Cae()

        item.Id_Cae = varId_Cae
        item.CaeX = varCaeX
        item.Id_Dre = varId_Dre

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Atualizar Rapido"
    ''' <summary>
    ''' The key varId comes last in the parameter list. Clearing IsNew makes Save update the row
    ''' with that ID, writing all three other columns.
    ''' </summary>
    Public Shared Sub Update(varId_Cae As Short, varCaeX As String, varId_Dre As Short, varId As Integer)
        Dim item As New Cae()

        item.Id_Cae = varId_Cae
        item.CaeX = varCaeX
        item.Id_Dre = varId_Dre
        item.Id = varId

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
    ''' Index 0 is ID_CAE, not the key; the key column is IdColumn at index 3.
    ''' </summary>
    Public Shared ReadOnly Property Id_CaeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property CaeXColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Id_DreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Maps each property to its column. CaeX maps to the column CAE.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must have at least one instance field; this one holds no data.
        ''' </summary>
        Dim x As Integer
        Public Shared Id_Cae As String = "ID_CAE"
        Public Shared CaeX As String = "CAE"
        Public Shared Id_Dre As String = "ID_DRE"
        Public Shared Id As String = "ID"
    End Structure

#End Region

End Class
End Namespace
