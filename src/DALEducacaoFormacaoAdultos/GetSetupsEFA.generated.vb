' Maps one row of the dbo.M_LinhaMatriculaUfcd table to an object with typed properties, built on
' SubSonic's ActiveRecord base. GetTableSchema builds the table definition, stores it in
' BaseSchema and registers it with the SubSonicProviderEFA provider. Every constructor and the
' Schema property go through SetSQLProps, so the schema exists before any column is read or
' written. Properties read and write columns by name through the Columns structure, while the
' typed column accessors pick columns by position, in the order GetTableSchema adds them. The
' shared Insert and Update helpers fill a fresh instance and save it under the current web or
' thread user name.
Option Strict On
Option Explicit On

Imports System
Imports Newtonsoft
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Common
Imports System.Xml.Serialization


Namespace LorroTix.DALEducacaoFormacaoAdultos

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the M_LinhaMatriculaUfcd table.
    ''' </summary>
    <Serializable()> _
    Public Class LinhaMatriculaUfcd
        Inherits ActiveRecord(Of LinhaMatriculaUfcd)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record in three steps: the schema first, then default column values,
        ''' then MarkNew so that a later Save inserts rather than updates.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one applies defaults only when
        ''' useDatabaseDefaults is True, through ForceDefaults. With False, neither ForceDefaults
        ''' nor SetDefaults runs before MarkNew.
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
        ''' Loads an existing row by its primary key. Defaults are applied before the load, and
        ''' unlike the new-record constructors this one does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by matching one column, named by columnName (the Columns structure holds the
        ''' valid names), against columnValue rather than against the key.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Called at the start of every constructor and by Schema. GetTableSchema checks
        ''' IsSchemaInitialized itself, so repeated calls do not rebuild the table definition.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Builds the schema on first access, so shared callers such as CreateQuery and the typed
        ''' column properties work before any instance has been constructed.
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
            ' Builds and registers the table definition only while IsSchemaInitialized is False.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("M_LinhaMatriculaUfcd", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns

                Dim colvarPk_LinhaMatriculaUfcd As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' Auto-increment Int32 primary key. Insert never sets it, so the database supplies
                ' it; Update must pass it so the save targets an existing row.
                colvarPk_LinhaMatriculaUfcd.ColumnName = "Pk_LinhaMatriculaUfcd"
                colvarPk_LinhaMatriculaUfcd.DataType = DbType.Int32
                colvarPk_LinhaMatriculaUfcd.MaxLength = 0
                colvarPk_LinhaMatriculaUfcd.AutoIncrement = True
                colvarPk_LinhaMatriculaUfcd.IsNullable = False
                colvarPk_LinhaMatriculaUfcd.IsPrimaryKey = True
                colvarPk_LinhaMatriculaUfcd.IsForeignKey = False
                colvarPk_LinhaMatriculaUfcd.IsReadOnly = False
                schemaTable.Columns.Add(colvarPk_LinhaMatriculaUfcd)

                ' Fk_Matricula and Fk_ModuloUfcdTurma are both required (IsNullable False) and
                ' neither is flagged IsForeignKey, so this schema declares no relation for them.
                Dim colvarFk_Matricula As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFk_Matricula.ColumnName = "Fk_Matricula"
                colvarFk_Matricula.DataType = DbType.Int32
                colvarFk_Matricula.MaxLength = 0
                colvarFk_Matricula.AutoIncrement = False
                colvarFk_Matricula.IsNullable = False
                colvarFk_Matricula.IsPrimaryKey = False
                colvarFk_Matricula.IsForeignKey = False
                colvarFk_Matricula.IsReadOnly = False
                schemaTable.Columns.Add(colvarFk_Matricula)

                Dim colvarFk_ModuloUfcdTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFk_ModuloUfcdTurma.ColumnName = "Fk_ModuloUfcdTurma"
                colvarFk_ModuloUfcdTurma.DataType = DbType.Int32
                colvarFk_ModuloUfcdTurma.MaxLength = 0
                colvarFk_ModuloUfcdTurma.AutoIncrement = False
                colvarFk_ModuloUfcdTurma.IsNullable = False
                colvarFk_ModuloUfcdTurma.IsPrimaryKey = False
                colvarFk_ModuloUfcdTurma.IsForeignKey = False
                colvarFk_ModuloUfcdTurma.IsReadOnly = False
                schemaTable.Columns.Add(colvarFk_ModuloUfcdTurma)

                ' Certificacao and Habilitacao are nullable Boolean columns, which is why their
                ' properties come with HasValue companions.
                Dim colvarCertificacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCertificacao.ColumnName = "Certificacao"
                colvarCertificacao.DataType = DbType.Boolean
                colvarCertificacao.MaxLength = 0
                colvarCertificacao.AutoIncrement = False
                colvarCertificacao.IsNullable = True
                colvarCertificacao.IsPrimaryKey = False
                colvarCertificacao.IsForeignKey = False
                colvarCertificacao.IsReadOnly = False
                schemaTable.Columns.Add(colvarCertificacao)

                ' Data is held as text (AnsiString up to 50 characters), not as a date type;
                ' AvaliacaoDescritiva allows up to 500 characters.
                Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarData.ColumnName = "Data"
                colvarData.DataType = DbType.AnsiString
                colvarData.MaxLength = 50
                colvarData.AutoIncrement = False
                colvarData.IsNullable = True
                colvarData.IsPrimaryKey = False
                colvarData.IsForeignKey = False
                colvarData.IsReadOnly = False
                schemaTable.Columns.Add(colvarData)

                Dim colvarAvaliacaoDescritiva As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAvaliacaoDescritiva.ColumnName = "AvaliacaoDescritiva"
                colvarAvaliacaoDescritiva.DataType = DbType.AnsiString
                colvarAvaliacaoDescritiva.MaxLength = 500
                colvarAvaliacaoDescritiva.AutoIncrement = False
                colvarAvaliacaoDescritiva.IsNullable = True
                colvarAvaliacaoDescritiva.IsPrimaryKey = False
                colvarAvaliacaoDescritiva.IsForeignKey = False
                colvarAvaliacaoDescritiva.IsReadOnly = False
                schemaTable.Columns.Add(colvarAvaliacaoDescritiva)

                Dim colvarHabilitacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarHabilitacao.ColumnName = "Habilitacao"
                colvarHabilitacao.DataType = DbType.Boolean
                colvarHabilitacao.MaxLength = 0
                colvarHabilitacao.AutoIncrement = False
                colvarHabilitacao.IsNullable = True
                colvarHabilitacao.IsPrimaryKey = False
                colvarHabilitacao.IsForeignKey = False
                colvarHabilitacao.IsReadOnly = False
                schemaTable.Columns.Add(colvarHabilitacao)

                ' The order of the Columns.Add calls above fixes the indexes 0 to 6 that the typed
                ' column properties read, so inserting a column here shifts every later accessor.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEFA").AddSchema("M_LinhaMatriculaUfcd", schemaTable)
            End If
        End Sub

#End Region

#Region "Query Accessor"

        ''' <summary>
        ''' Returns a new Query over this table; reading Schema builds the table definition first if
        ''' needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' Each property goes through the base class's column store by name. The XmlAttribute names
        ''' match the column names, so XML serialization mirrors the table layout.
        ''' </summary>
        <XmlAttribute("Pk_LinhaMatriculaUfcd")> _
        Public Property Pk_LinhaMatriculaUfcd() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_LinhaMatriculaUfcd)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_LinhaMatriculaUfcd, value)
            End Set
        End Property

        <XmlAttribute("Fk_Matricula")> _
        Public Property Fk_Matricula() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Matricula)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Matricula, value)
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

        <XmlAttribute("Certificacao")> _
        Public Property Certificacao() As Boolean
            Get
                ' A NULL Certificacao reads as False, so this getter cannot tell NULL from a
                ' stored False; use CertificacaoHasValue for that.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Certificacao)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The setter always stores a non-null Boolean. To write NULL, set
                ' CertificacaoHasValue to False.
                SetColumnValue(Columns.Certificacao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CertificacaoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.Certificacao).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting False clears the column to NULL, while setting True only turns a NULL
                ' into False and leaves a stored value alone. Example: NULL followed by
                ' HasValue=True gives False; a stored True followed by HasValue=True stays True.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Certificacao)
                If Not value Then
                    SetColumnValue(Columns.Certificacao, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.Certificacao, False)
                End If
            End Set
        End Property

        <XmlAttribute("Data")> _
        Public Property Data() As String
            Get
                Return GetColumnValue(Of String)(Columns.Data)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Data, value)
            End Set
        End Property

        <XmlAttribute("AvaliacaoDescritiva")> _
        Public Property AvaliacaoDescritiva() As String
            Get
                Return GetColumnValue(Of String)(Columns.AvaliacaoDescritiva)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.AvaliacaoDescritiva, value)
            End Set
        End Property

        <XmlAttribute("Habilitacao")> _
        Public Property Habilitacao() As Boolean
            Get
                ' Reads NULL as False, the same way Certificacao does.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Habilitacao)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Habilitacao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property HabilitacaoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.Habilitacao).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Mirrors CertificacaoHasValue: False writes NULL, and True replaces only a NULL
                ' with False.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Habilitacao)
                If Not value Then
                    SetColumnValue(Columns.Habilitacao, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.Habilitacao, False)
                End If
            End Set
        End Property

#End Region

#Region "Inserts and Updates"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Matricula As Integer, ByVal varFk_ModuloUfcdTurma As Integer, ByVal varCertificacao As Boolean, ByVal varData As String, ByVal varAvaliacaoDescritiva As String, ByVal varHabilitacao As Boolean)
            ' The parameterless constructor applies defaults and marks the item new, so Save
            ' inserts and the key comes from the database. Both Boolean columns are always saved
            ' as non-null from this path.
            Dim item As LinhaMatriculaUfcd = New LinhaMatriculaUfcd()

            item.Fk_Matricula = varFk_Matricula
            item.Fk_ModuloUfcdTurma = varFk_ModuloUfcdTurma
            item.Certificacao = varCertificacao
            item.Data = varData
            item.AvaliacaoDescritiva = varAvaliacaoDescritiva
            item.Habilitacao = varHabilitacao

            ' Takes the audit user name from the web request's user when an HttpContext exists and
            ' from the thread principal otherwise, so the method works both inside and outside
            ' ASP.NET.
            If (Web.HttpContext.Current IsNot Nothing) Then
                item.Save(Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_LinhaMatriculaUfcd As Integer, ByVal varFk_Matricula As Integer, ByVal varFk_ModuloUfcdTurma As Integer, ByVal varCertificacao As Boolean, ByVal varData As String, ByVal varAvaliacaoDescritiva As String, ByVal varHabilitacao As Boolean)
            ' Nothing is read from the database first, so the saved row takes every column value
            ' from the arguments, including the two strings and both Booleans.
            Dim item As LinhaMatriculaUfcd = New LinhaMatriculaUfcd()

            item.Pk_LinhaMatriculaUfcd = varPk_LinhaMatriculaUfcd
            item.Fk_Matricula = varFk_Matricula
            item.Fk_ModuloUfcdTurma = varFk_ModuloUfcdTurma
            item.Certificacao = varCertificacao
            item.Data = varData
            item.AvaliacaoDescritiva = varAvaliacaoDescritiva
            item.Habilitacao = varHabilitacao

            ' The parameterless constructor called MarkNew; clearing IsNew here makes Save issue
            ' an update keyed by varPk_LinhaMatriculaUfcd instead of an insert.
            item.IsNew = False

            If (Web.HttpContext.Current IsNot Nothing) Then
                item.Save(Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' The typed column accessors index Schema.Columns by position and depend on the Add order
        ''' in GetTableSchema: 0 is the key, 1 is Fk_Matricula and so on up to 6, Habilitacao.
        ''' </summary>
        Public Shared ReadOnly Property Pk_LinhaMatriculaUfcdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ModuloUfcdTurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property CertificacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property AvaliacaoDescritivaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property HabilitacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the column-name strings used by the properties and accepted by the column-name
        ''' constructor. Each value must match a ColumnName set in GetTableSchema.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_LinhaMatriculaUfcd As String = "Pk_LinhaMatriculaUfcd"
            Public Shared Fk_Matricula As String = "Fk_Matricula"
            Public Shared Fk_ModuloUfcdTurma As String = "Fk_ModuloUfcdTurma"
            Public Shared Certificacao As String = "Certificacao"
            Public Shared Data As String = "Data"
            Public Shared AvaliacaoDescritiva As String = "AvaliacaoDescritiva"
            Public Shared Habilitacao As String = "Habilitacao"
        End Structure

#End Region

    End Class
End Namespace
