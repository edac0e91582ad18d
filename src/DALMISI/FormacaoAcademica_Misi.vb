' Maps the FormacaoAcademica_MISI table of the SubSonicProviderMISI data source to a SubSonic
' ActiveRecord, FormacaoAcademica_Misi, and to a list type that narrows loaded rows in memory.
' Constructors build and register the shared schema once, then prepare a new record or load one by
' key or by column value. Typed properties go through the Columns name constants, reading nullable
' integer columns as 0 when null, and HasValue companions expose or set nullness. Shared Insert
' and Update helpers save a record built from arguments under the current user's name.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Xml.Serialization

Namespace LorroTix.DALMISI
''' <summary>
''' Strongly-typed collection for the FormacaoAcademica_Misi class.
''' </summary>
<Serializable()> _
Public Class FormacaoAcademica_MisiCollection
    Inherits ActiveList(Of FormacaoAcademica_Misi, FormacaoAcademica_MisiCollection)


    ''' <summary>
    ''' Removes from this list, and returns it, each item whose property differs under Object.Equals
    ''' from any Equals condition in wheres; other comparison kinds are ignored. The types must
    ''' match exactly: an IDWinga of 7 compared with a Long 7 is unequal, so the item is dropped.
    ''' </summary>
    Public Function Filter() As FormacaoAcademica_MisiCollection
        ' The index counts down so that a removal never skips the next unvisited item.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As FormacaoAcademica_Misi = Me(i)
            For Each wt As SubSonic.Where In wheres
                Dim shouldRemove As Boolean = False

                ' wt.ColumnName must spell a public property apart from case, because the
                ' lookup ignores case and is by property name.
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(wt.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    ' A null CodFormacao or IDWinga reads here as 0 through its property, so a
                    ' condition of IDWinga Equals 0 keeps rows where IDWinga is null.
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case wt.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, wt.ParameterValue) Then
                                shouldRemove = True
                            End If
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    ' The item is already gone, so no further condition is checked for it.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the FormacaoAcademica_MISI table.
''' </summary>
<System.Serializable()> _
Public Class FormacaoAcademica_Misi
Inherits ActiveRecord(Of FormacaoAcademica_Misi)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' New record: the schema is built before SetDefaults and MarkNew, which rely on it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub


    ''' <summary>
    ''' False skips every default; True uses ForceDefaults instead of SetDefaults.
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
    ''' Loads a stored row by its key and leaves the record not marked new.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName names a database column; the Columns constants hold those names.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' The schema is built only on the first call, because GetTableSchema checks
    ''' IsSchemaInitialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Lazily builds the schema so the shared accessors and CreateQuery work before any instance is
    ''' made.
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
    ''' The order of Columns.Add fixes the indexes 0 to 3 used by the column accessors below; the
    ''' registration at the end makes the table known to the provider by name.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As New TableSchema.Table("FormacaoAcademica_MISI", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns

            Dim colvarPkFormacaoAcademicaMISI As New TableSchema.TableColumn(tblSchema)
            colvarPkFormacaoAcademicaMISI.ColumnName = "PK_FormacaoAcademicaMISI"
            colvarPkFormacaoAcademicaMISI.DataType = DbType.Int32
            colvarPkFormacaoAcademicaMISI.MaxLength = 0
            ' Database-assigned key, so Insert leaves it unset.
            colvarPkFormacaoAcademicaMISI.AutoIncrement = True
            colvarPkFormacaoAcademicaMISI.IsNullable = False
            colvarPkFormacaoAcademicaMISI.IsPrimaryKey = True
            colvarPkFormacaoAcademicaMISI.IsForeignKey = False
            colvarPkFormacaoAcademicaMISI.IsReadOnly = False

            tblSchema.Columns.Add(colvarPkFormacaoAcademicaMISI)

            Dim colvarCodFormacao As New TableSchema.TableColumn(tblSchema)
            colvarCodFormacao.ColumnName = "CodFormacao"
            colvarCodFormacao.DataType = DbType.Int32
            colvarCodFormacao.MaxLength = 0
            colvarCodFormacao.AutoIncrement = False
            ' Nullable, like IDWinga below; the getters map a null to 0.
            colvarCodFormacao.IsNullable = True
            colvarCodFormacao.IsPrimaryKey = False
            colvarCodFormacao.IsForeignKey = False
            colvarCodFormacao.IsReadOnly = False

            tblSchema.Columns.Add(colvarCodFormacao)

            Dim colvarFormacaoAcademica As New TableSchema.TableColumn(tblSchema)
            colvarFormacaoAcademica.ColumnName = "FormacaoAcademica"
            colvarFormacaoAcademica.DataType = DbType.AnsiString
            ' Text limited to 255 characters.
            colvarFormacaoAcademica.MaxLength = 255
            colvarFormacaoAcademica.AutoIncrement = False
            colvarFormacaoAcademica.IsNullable = True
            colvarFormacaoAcademica.IsPrimaryKey = False
            colvarFormacaoAcademica.IsForeignKey = False
            colvarFormacaoAcademica.IsReadOnly = False

            tblSchema.Columns.Add(colvarFormacaoAcademica)

            Dim colvarIDWinga As New TableSchema.TableColumn(tblSchema)
            colvarIDWinga.ColumnName = "IDWinga"
            colvarIDWinga.DataType = DbType.Int32
            colvarIDWinga.MaxLength = 0
            colvarIDWinga.AutoIncrement = False
            colvarIDWinga.IsNullable = True
            colvarIDWinga.IsPrimaryKey = False
            colvarIDWinga.IsForeignKey = False
            colvarIDWinga.IsReadOnly = False

            tblSchema.Columns.Add(colvarIDWinga)

            ' Assigned before registration, so Schema returns this table from now on.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderMISI").AddSchema("FormacaoAcademica_MISI", tblSchema)
        End If
    End Sub

    ''' <summary>
    ''' Built on the shared schema, which Schema creates if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

    <XmlAttribute("Pk_FormacaoAcademicaMISI")> _
    Public Property Pk_FormacaoAcademicaMISI() As Integer
        Get
            ' Read as a plain Integer because the key column is not nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_FormacaoAcademicaMISI)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_FormacaoAcademicaMISI, value)
        End Set
    End Property

    <XmlAttribute("CodFormacao")> _
    Public Property CodFormacao() As Integer
        Get
            Dim value As Integer? = GetColumnValue(Of Integer?)(Columns.CodFormacao)
            ' 0 here can mean a null or a stored 0; CodFormacaoHasValue decides which.
            Return If(value.HasValue, value.Value, 0)
        End Get
        Set(ByVal value As Integer)
            ' Takes a plain Integer, so it cannot store null; CodFormacaoHasValue = False does
            ' that.
            SetColumnValue(Columns.CodFormacao, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML since it mirrors CodFormacao.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CodFormacaoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.CodFormacao).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' False writes null; True writes 0 only when the column is null, so a stored 12 stays
            ' 12.
            Dim val = GetColumnValue(Of Integer?)(Columns.CodFormacao)
            If Not value Then
                SetColumnValue(Columns.CodFormacao, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.CodFormacao, 0)
            End If
        End Set
    End Property

    <XmlAttribute("FormacaoAcademica")> _
    Public Property FormacaoAcademica() As String
        Get
            Return GetColumnValue(Of String)(Columns.FormacaoAcademica)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.FormacaoAcademica, value)
        End Set
    End Property

    <XmlAttribute("IDWinga")> _
    Public Property IDWinga() As Integer
        Get
            Dim value As Integer? = GetColumnValue(Of Integer?)(Columns.IDWinga)
            ' A null IDWinga reads as 0.
            Return If(value.HasValue, value.Value, 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDWinga, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IDWingaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.IDWinga).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' Same rules as CodFormacaoHasValue, for IDWinga.
            Dim val = GetColumnValue(Of Integer?)(Columns.IDWinga)
            If Not value Then
                SetColumnValue(Columns.IDWinga, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.IDWinga, 0)
            End If
        End Set
    End Property

#Region "Typed Columns"


    ''' <summary>
    ''' Integer arguments are stored as given, so this helper writes 0 rather than null for
    ''' CodFormacao and IDWinga.
    ''' </summary>
    Public Shared Sub Insert(ByVal varCodFormacao As Integer, ByVal varFormacaoAcademica As String, ByVal varIDWinga As Integer)
        Dim item As New FormacaoAcademica_Misi()

        item.CodFormacao = varCodFormacao

        item.FormacaoAcademica = varFormacaoAcademica

        item.IDWinga = varIDWinga


        ' Uses the web request's user name when there is a request, otherwise the thread
        ' principal's name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes over an existing row without loading it: the key and every field come from the
    ''' arguments.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FormacaoAcademicaMISI As Integer, ByVal varCodFormacao As Integer, ByVal varFormacaoAcademica As String, ByVal varIDWinga As Integer)
        Dim item As New FormacaoAcademica_Misi()

        item.Pk_FormacaoAcademicaMISI = varPk_FormacaoAcademicaMISI

        item.CodFormacao = varCodFormacao

        item.FormacaoAcademica = varFormacaoAcademica

        item.IDWinga = varIDWinga

        ' Marks the record as existing so Save treats it as an update keyed by
        ' Pk_FormacaoAcademicaMISI instead of an insert.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


#End Region

#Region "Schema Accessor"

    ''' <summary>
    ''' The indexes match the order of Columns.Add in GetTableSchema, from 0 for the key to 3 for
    ''' IDWinga.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FormacaoAcademicaMISIColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property CodFormacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property FormacaoAcademicaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property IDWingaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Database column names used as keys for reading and writing values; the key is spelled
    ''' "PK_FormacaoAcademicaMISI", unlike its property.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Only there because a Visual Basic structure must have an instance field.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_FormacaoAcademicaMISI As String = "PK_FormacaoAcademicaMISI"
        Public Shared CodFormacao As String = "CodFormacao"
        Public Shared FormacaoAcademica As String = "FormacaoAcademica"
        Public Shared IDWinga As String = "IDWinga"
    End Structure

End Class
End Namespace
