' Maps the dbo.EstadosCivis table onto an ActiveRecord entity and a matching ActiveList
' collection; the table has an integer identity key and two optional text columns. The table
' schema is built once in shared state and registered with the data provider. Every constructor,
' query and shared column accessor goes through that schema first. Record instances read and write
' values by the column-name strings held in the Columns structure. The shared Insert and Update
' methods build a record and save it under the current web user or thread user.
Option Strict Off
Option Explicit On
Imports System
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq.Expressions

Namespace LorroTix.DALVENC
    ''' <summary>
    ''' Strongly-typed collection for the EstadosCivi class.
    ''' </summary>
    <Serializable()> _
    Partial Public Class EstadosCiviCollection
        Inherits ActiveList(Of EstadosCivi, EstadosCiviCollection)
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>EstadosCiviCollection</returns>
        Function Filter() As EstadosCiviCollection
            ' Walks backwards so that removing the current item does not shift the positions of
            ' items still to be visited; with three items, i runs 3, 2, 1 and reads indices 2, 1,
            ' 0.
            For i As Integer = Me.Count() To 1 Step -1
                Dim item As EstadosCivi = Me(i - 1)
                For Each wh As Where In wheres
                    Dim bln As Boolean = False
                    ' The criterion's column name is matched to a public property ignoring case,
                    ' so a criterion on "estadocivil" reads the EstadoCivil property.
                    Dim test As PropertyInfo = item.GetType().GetProperty(wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If test.CanRead Then
                        Dim val As Object = test.GetValue(item, Nothing)
                        ' Only Comparison.Equals is evaluated; a criterion with any other
                        ' comparison leaves bln False and never removes the item.
                        Select Case wh.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, wh.ParameterValue) Then bln = True
                        End Select
                    End If
                    If bln Then
                        Me.Remove(item)
                        ' Once an item is removed, its remaining criteria are skipped, so each
                        ' item is removed at most once.
                        Exit For
                    End If
                Next
            Next
            ' The same collection is returned after being changed in place.
            Return Me
        End Function
    End Class

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the EstadosCivis table.
    ''' </summary>
    <Serializable()> _
    Partial Public Class EstadosCivi
        Inherits ActiveRecord(Of EstadosCivi)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' The schema is set up first, then column defaults are applied, and the record is marked
        ''' new.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            ' Defaults come from the database only when asked; otherwise no defaults are applied
            ' at all, unlike the parameterless constructor.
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
            ' Loads by primary key (ID_Estado); unlike the other constructors, this one does not
            ' mark the record new.
            LoadByKey(keyID)
        End Sub

        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            ' Loads by an arbitrary column name and value instead of the key.
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region "Schema and Query Accessor"

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        Public Shared ReadOnly Property Schema() As SubSonic.TableSchema.Table
            Get
                ' Builds the schema lazily on first access, so Schema can be used before any
                ' instance has been constructed.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()

            ' Guarded so that the schema is built and registered with the provider only while it
            ' is not yet initialized.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("EstadosCivis", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarId_Estado As New TableSchema.TableColumn(schema)
                colvarId_Estado.ColumnName = "ID_Estado"
                colvarId_Estado.DataType = DbType.Int32
                colvarId_Estado.MaxLength = 0
                ' ID_Estado is an identity column, which is why Insert never sets it.
                colvarId_Estado.AutoIncrement = True
                colvarId_Estado.IsNullable = False
                colvarId_Estado.IsPrimaryKey = True
                colvarId_Estado.IsForeignKey = False
                colvarId_Estado.IsReadOnly = False
                ' Columns are added in order, so ID_Estado is index 0, EstadoCivil is 1 and
                ' DescricaoExtra is 2; the shared column properties read these indices, and
                ' reordering these additions would make them return the wrong column.
                schema.Columns.Add(colvarId_Estado)

                Dim colvarEstadoCivil As New TableSchema.TableColumn(schema)
                colvarEstadoCivil.ColumnName = "EstadoCivil"
                colvarEstadoCivil.DataType = DbType.AnsiString
                ' AnsiString with MaxLength 50 describes a non-Unicode text column of up to 50
                ' characters; DescricaoExtra below allows 100.
                colvarEstadoCivil.MaxLength = 50
                colvarEstadoCivil.AutoIncrement = False
                colvarEstadoCivil.IsNullable = True
                colvarEstadoCivil.IsPrimaryKey = False
                colvarEstadoCivil.IsForeignKey = False
                colvarEstadoCivil.IsReadOnly = False
                schema.Columns.Add(colvarEstadoCivil)

                Dim colvarDescricaoExtra As New TableSchema.TableColumn(schema)
                colvarDescricaoExtra.ColumnName = "DescricaoExtra"
                colvarDescricaoExtra.DataType = DbType.AnsiString
                colvarDescricaoExtra.MaxLength = 100
                colvarDescricaoExtra.AutoIncrement = False
                colvarDescricaoExtra.IsNullable = True
                colvarDescricaoExtra.IsPrimaryKey = False
                colvarDescricaoExtra.IsForeignKey = False
                colvarDescricaoExtra.IsReadOnly = False
                schema.Columns.Add(colvarDescricaoExtra)

                ' Once assigned, BaseSchema makes Schema return this table on every later access.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("EstadosCivis", schema)
            End If
        End Sub
#End Region

#Region "Query Accessor"
        Public Shared Function CreateQuery() As Query
            ' Going through Schema ensures the table schema exists before the query uses it.
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        <XmlAttribute("Id_Estado")> _
        Public Property Id_Estado() As Integer
            Get
                ' Values are read and written through the column-name strings in Columns, which
                ' must match the names given in GetTableSchema.
                Return GetColumnValue(Of Integer)(Columns.Id_Estado)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id_Estado, value)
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


#Region "Inserts, Updates, Deletes and Saves"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varEstadoCivil As String, ByVal varDescricaoExtra As String)
            ' The parameterless constructor marks the item new, so Save inserts a row and the
            ' database assigns ID_Estado.
            Dim item As New EstadosCivi()
            item.EstadoCivil = varEstadoCivil
            item.DescricaoExtra = varDescricaoExtra
            ' Inside a web request the saving user is the request's user; outside one, the current
            ' thread's principal is used instead.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varId_Estado As Integer, ByVal varEstadoCivil As String, ByVal varDescricaoExtra As String)
            Dim item As New EstadosCivi()
            item.Id_Estado = varId_Estado
            item.EstadoCivil = varEstadoCivil
            item.DescricaoExtra = varDescricaoExtra
            ' Clearing IsNew makes Save treat the item as the existing row identified by
            ' varId_Estado rather than a new one; both text columns take the given values,
            ' including Nothing.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Shared Columns"

        Public Shared ReadOnly Property Id_EstadoColumn() As TableSchema.TableColumn
            Get
                ' Depends on the column order set in GetTableSchema.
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

#Region "Columns Struct"
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member; this field meets
            ''' that rule, while the shared names are what the rest of the class uses.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' The key's column name is spelled ID_Estado, which differs in case from the Id_Estado
            ''' property.
            ''' </summary>
            Public Shared Id_Estado As String = "ID_Estado"
            Public Shared EstadoCivil As String = "EstadoCivil"
            Public Shared DescricaoExtra As String = "DescricaoExtra"
        End Structure

#End Region
    End Class

End Namespace
