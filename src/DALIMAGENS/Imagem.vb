' Wraps the Imagem table of the SubSonicProviderImagens provider as an ActiveRecord, with
' ImagemCollection as its list type. Imagem builds its three-column schema once, exposes the
' nullable FK_Aluno as an Integer with a HasValue companion, and maps the binary column Imagem to
' the property ImagemX. ImagemCollection.Filter applies the list's stored where clauses in memory,
' reading each item's properties by reflection, and removes every item that fails one of them.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
''' <summary>
''' Strongly-typed collection for the Imagem class.
''' </summary>
<Serializable()> _
Public Class ImagemCollection
    Inherits ActiveList(Of Imagem, ImagemCollection)
    ''' <summary>
    ''' Walks the list from the end so that removing an item does not shift the items still to be
    ''' visited. An item is dropped at its first failing clause. Only Equals clauses are tested, so
    ''' clauses with any other comparison keep every item. Returns this same list, now filtered. For
    ''' example, with the clause FK_Aluno equals 5, an item whose Fk_Aluno is 3 is removed and one
    ''' with 5 stays.
    ''' </summary>
    Public Function Filter() As ImagemCollection
        For i As Integer = Count - 1 To 0 Step -1
            Dim item As Imagem = Me(i)
            For Each clause As Where In Me.wheres
                Dim shouldRemove As Boolean = False
                ' The lookup uses the property name and ignores case, so pass Fk_Aluno or
                ' ImagemX. A clause whose name matches no readable property removes nothing.
                Dim _prop = item.GetType().GetProperty(clause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                ' A column named like its class, such as Imagem, is the property ImagemX.
                If _prop Is Nothing Then _prop = item.GetType().GetProperty(clause.ColumnName & "X", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If _prop IsNot Nothing AndAlso _prop.CanRead Then
                    Dim val = _prop.GetValue(item, Nothing)
                    Select Case clause.Comparison
                        Case Comparison.Equals
                            ' Object.Equals needs the same type as well as the same value, so a
                            ' Long 5 does not match the Integer property value 5. A null FK_Aluno
                            ' reads as 0 through the property.
                            If Not Object.Equals(val, clause.ParameterValue) Then shouldRemove = True
                    End Select
                End If
                ' The item is already gone, so Exit For skips its remaining clauses.
                If shouldRemove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class

''' <summary>
''' This is an ActiveRecord class which wraps the Imagem table.
''' </summary>
<Serializable()> _
Public Class Imagem
    Inherits ActiveRecord(Of Imagem)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds the schema first, then applies defaults, then calls MarkNew so that Save inserts the
    ''' row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' ForceDefaults runs only when True is passed, and SetDefaults is never called on this path.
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
    ''' Loads the row whose PK_Imagem equals the key, after the schema is in place.
    ''' </summary>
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

#Region "Schema and Query Accessor"

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the schema once, while IsSchemaInitialized is false. The order of Columns.Add sets
    ''' the indexes 0 to 2 used by Pk_ImagemColumn, Fk_AlunoColumn and ImagemXColumn.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("Imagem", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPkImagem As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPkImagem.ColumnName = "PK_Imagem"
            colvarPkImagem.DataType = DbType.Int32
            colvarPkImagem.MaxLength = 0
            colvarPkImagem.AutoIncrement = True
            colvarPkImagem.IsNullable = False
            colvarPkImagem.IsPrimaryKey = True
            colvarPkImagem.IsForeignKey = False
            colvarPkImagem.IsReadOnly = False

            schemaTable.Columns.Add(colvarPkImagem)

            Dim colvarFkAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkAluno.ColumnName = "FK_Aluno"
            colvarFkAluno.DataType = DbType.Int32
            colvarFkAluno.MaxLength = 0
            colvarFkAluno.AutoIncrement = False
            colvarFkAluno.IsNullable = True
            colvarFkAluno.IsPrimaryKey = False
            colvarFkAluno.IsForeignKey = False
            colvarFkAluno.IsReadOnly = False

            schemaTable.Columns.Add(colvarFkAluno)

            ' The column keeps the table's name, Imagem, while its property is ImagemX.
            Dim colvarImagemX As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarImagemX.ColumnName = "Imagem"
            colvarImagemX.DataType = DbType.Binary
            colvarImagemX.MaxLength = Integer.MaxValue
            colvarImagemX.AutoIncrement = False
            colvarImagemX.IsNullable = True
            colvarImagemX.IsPrimaryKey = False
            colvarImagemX.IsForeignKey = False
            colvarImagemX.IsReadOnly = False

            schemaTable.Columns.Add(colvarImagemX)

            BaseSchema = schemaTable
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderImagens").AddSchema("Imagem", schemaTable)
        End If
    End Sub

    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    <XmlAttribute("Pk_Imagem")> _
    Public Property Pk_Imagem() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Imagem)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Imagem, value)
        End Set
    End Property

    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno() As Integer
        Get
            ' A null reads as 0, and Fk_AlunoHasValue tells the two apart.
            Dim temp = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Aluno)
            If temp.HasValue Then
                Return temp.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_AlunoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Aluno).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False stores null. True writes 0 only over a null, so a stored key is kept.
            Dim nullValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Aluno)
            If Value = False Then
                SetColumnValue(Columns.Fk_Aluno, Nothing)
            ElseIf Value = True And (Not nullValue.HasValue) Then
                SetColumnValue(Columns.Fk_Aluno, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ImagemX")> _
    Public Property ImagemX() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.ImagemX)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.ImagemX, value)
        End Set
    End Property

#End Region

#Region "Inserts and Updates"

    ''' <summary>
    ''' Inserts a new row and leaves the key to the database. The user name for Save comes from the
    ''' web request if there is one, otherwise from the thread's principal.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Aluno As Integer, ByVal varImagemX As Byte())
        Dim objImagem As New Imagem()

        objImagem.Fk_Aluno = varFk_Aluno
        objImagem.ImagemX = varImagemX

        If System.Web.HttpContext.Current IsNot Nothing Then
            objImagem.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            objImagem.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Assigns all three columns and clears IsNew, so Save updates the row with this key without
    ''' reading it first.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Imagem As Integer, ByVal varFk_Aluno As Integer, ByVal varImagemX As Byte())
        Dim objImagem As New Imagem()

        objImagem.Pk_Imagem = varPk_Imagem
        objImagem.Fk_Aluno = varFk_Aluno
        objImagem.ImagemX = varImagemX
        objImagem.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            objImagem.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            objImagem.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Table Columns Struct"

    Public Shared ReadOnly property Pk_ImagemColumn As TableSchema.TableColumn
      Get
        Return Schema.Columns(0)
      End Get
    End Property

    Public Shared ReadOnly property Fk_AlunoColumn As TableSchema.TableColumn
      Get
        Return Schema.Columns(1)
      End Get
    End Property

    Public Shared ReadOnly property ImagemXColumn As TableSchema.TableColumn
      Get
        Return Schema.Columns(2)
      End Get
    End Property

    ''' <summary>
    ''' Holds the column names as stored in the database, with ImagemX mapping to the column Imagem.
    ''' The field x meets the rule that a Structure must have an instance member.
    ''' </summary>
    Public Structure Columns

        Dim x As Integer

      Public Shared Pk_Imagem As String = "PK_Imagem"
      Public Shared Fk_Aluno As String = "FK_Aluno"
      Public Shared ImagemX As String = "Imagem"

    End Structure

#End Region
End Class
End Namespace
