' Maps rows of the dbo.SituacaoEmprego_MISI table, reached through the SubSonicProviderMISI
' provider, to SubSonic ActiveRecord objects with an identity key, a nullable integer code and a
' text of up to 255 characters. Every constructor first makes sure the shared table schema is
' built and registered, then either marks the object new or loads a row by key or by a column
' value. The typed properties read and write values by the column names kept in the Columns
' structure. The shared Insert and Update methods build an object from plain values and save it
' under the current user's name. The typed column accessors depend on the order in which the
' schema adds its columns.
Option Explicit On 
Option Strict On

Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALMISI
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the SituacaoEmprego_MISI table.
    ''' </summary>
    <Serializable()> _
    Public Class SituacaoEmprego_Misi
        Inherits ActiveRecord(Of SituacaoEmprego_Misi)
#Region "Default Settings"
        ''' <summary>
        ''' Builds a blank record. The schema is set up first so that the column list exists before
        ''' defaults are applied, and MarkNew makes a later Save insert a row rather than update
        ''' one.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults. ForceDefaults
        ''' runs only when useDatabaseDefaults is True, so passing False skips every default step
        ''' before the record is marked new.
        ''' </summary>
        Sub New(ByVal useDatabaseDefaults As Boolean)
            Me.SetSQLProps()
            If useDatabaseDefaults Then
                Me.ForceDefaults()
            End If
            Me.MarkNew()
        End Sub

        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID. MarkNew is not called here, so the
        ''' record's new or existing state is whatever LoadByKey leaves.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by any column instead of the key. For example, passing "CodSitEmp" and 3 loads a
        ''' row whose CodSitEmp is 3.
        ''' </summary>
        Sub New(ByVal columnName As String, ByVal columnValue As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            Me.LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this. Calls after the first do nothing, because GetTableSchema
        ''' only does its work while IsSchemaInitialized is false.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Lets shared code such as CreateQuery or the typed column accessors get the schema before
        ''' any instance has been constructed. The schema is built on that first access.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' The provider name must be the same in both GetInstance and the Providers lookup, so that
        ''' the table is described and registered against the same data source.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("SituacaoEmprego_MISI", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_SituacaoEmpregoMISI As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_SituacaoEmpregoMISI.ColumnName = "PK_SituacaoEmpregoMISI"
                colvarPk_SituacaoEmpregoMISI.DataType = DbType.Int32
                colvarPk_SituacaoEmpregoMISI.MaxLength = 0
                colvarPk_SituacaoEmpregoMISI.AutoIncrement = True
                colvarPk_SituacaoEmpregoMISI.IsNullable = False
                colvarPk_SituacaoEmpregoMISI.IsPrimaryKey = True
                colvarPk_SituacaoEmpregoMISI.IsForeignKey = False
                colvarPk_SituacaoEmpregoMISI.IsReadOnly = False
                ' Columns are added in the order key, CodSitEmp, SituacaoEmp. The typed column
                ' accessors read positions 0, 1 and 2, so reordering these Add calls changes which
                ' column each accessor returns.
                schema.Columns.Add(colvarPk_SituacaoEmpregoMISI)

                Dim colvarCodSitEmp As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCodSitEmp.ColumnName = "CodSitEmp"
                colvarCodSitEmp.DataType = DbType.Int32
                colvarCodSitEmp.MaxLength = 0
                colvarCodSitEmp.AutoIncrement = False
                colvarCodSitEmp.IsNullable = True
                colvarCodSitEmp.IsPrimaryKey = False
                colvarCodSitEmp.IsForeignKey = False
                colvarCodSitEmp.IsReadOnly = False
                schema.Columns.Add(colvarCodSitEmp)

                Dim colvarSituacaoEmp As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarSituacaoEmp.ColumnName = "SituacaoEmp"
                colvarSituacaoEmp.DataType = DbType.AnsiString
                colvarSituacaoEmp.MaxLength = 255
                colvarSituacaoEmp.AutoIncrement = False
                colvarSituacaoEmp.IsNullable = True
                colvarSituacaoEmp.IsPrimaryKey = False
                colvarSituacaoEmp.IsForeignKey = False
                colvarSituacaoEmp.IsReadOnly = False
                schema.Columns.Add(colvarSituacaoEmp)

                ' From here on the Schema property returns this table and stops rebuilding, since
                ' it only calls SetSQLProps while BaseSchema is Nothing.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderMISI").AddSchema("SituacaoEmprego_MISI", schema)
            End If
        End Sub
#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Going through Schema ensures the table description exists even when no record has been
        ''' constructed yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Properties"

        <XmlAttribute("Pk_SituacaoEmpregoMISI")> _
        Public Property Pk_SituacaoEmpregoMISI() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_SituacaoEmpregoMISI)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_SituacaoEmpregoMISI, value)
            End Set
        End Property

        <XmlAttribute("CodSitEmp")> _
        Public Property CodSitEmp() As Integer
            Get
                ' A null column and a stored 0 both read as 0 here. Callers that must tell them
                ' apart use CodSitEmpHasValue.
                Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodSitEmp)
                If (Not resultValue Is Nothing) Then
                    Return CType(resultValue, Int32)
                Else
                    Return 0
                End If

            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.CodSitEmp, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CodSitEmpHasValue() As Boolean
            Get
                If Not GetColumnValue(Of Nullable(Of Integer))(Columns.CodSitEmp) Is Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting False writes null. Setting True writes 0 only when the column is
                ' currently null, so an existing code such as 7 stays 7 and a null becomes 0.
                Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodSitEmp)
                If (Not value) Then
                    SetColumnValue(Columns.CodSitEmp, Nothing)
                Else
                    If (value And (resultValue Is Nothing)) Then
                        SetColumnValue(Columns.CodSitEmp, 0)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("SituacaoEmp")> _
        Public Property SituacaoEmp() As String
            Get
                Return GetColumnValue(Of String)(Columns.SituacaoEmp)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.SituacaoEmp, value)
            End Set
        End Property

#End Region


#Region "Inserts and Updates"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varCodSitEmp As Integer, ByVal varSituacaoEmp As String)
            ' The key is left unset because the schema marks it auto-increment. Save receives the
            ' web user's name during a request, and the thread principal's name otherwise.
            Dim item As New SituacaoEmprego_Misi()
            item.CodSitEmp = varCodSitEmp
            item.SituacaoEmp = varSituacaoEmp

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_SituacaoEmpregoMISI As Integer, ByVal varCodSitEmp As Integer, ByVal varSituacaoEmp As String)
            ' The row is not loaded first. A fresh object carries the key and the new values, and
            ' IsNew = False makes Save update the row with that key instead of inserting one.
            ' Because varCodSitEmp is an Integer, this method writes a number and cannot store
            ' null.
            Dim item As New SituacaoEmprego_Misi()
            item.Pk_SituacaoEmpregoMISI = varPk_SituacaoEmpregoMISI
            item.CodSitEmp = varCodSitEmp
            item.SituacaoEmp = varSituacaoEmp
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region


#Region "Typed Columns"

        Public Shared ReadOnly Property Pk_SituacaoEmpregoMISIColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property CodSitEmpColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property SituacaoEmpColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property


#End Region
#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names used by every property. The key is spelled PK_ here but
        ''' Pk_ in the property name. The field x exists because a Visual Basic Structure must
        ''' declare at least one instance member.
        ''' </summary>
        Public Structure Columns

            Dim x As Integer

            Public Shared Pk_SituacaoEmpregoMISI As String = "PK_SituacaoEmpregoMISI"
            Public Shared CodSitEmp As String = "CodSitEmp"
            Public Shared SituacaoEmp As String = "SituacaoEmp"

        End Structure

#End Region
    End Class
End Namespace
