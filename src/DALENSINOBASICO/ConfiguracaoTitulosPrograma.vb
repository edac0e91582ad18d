' Maps rows of the dbo.CA_ConfiguracaoTitulosProgramas table to objects through SubSonic's
' ActiveRecord base class. A shared table schema is built once on first use and registered with
' the SubSonicProviderEnsinoBasico provider. Every constructor, the query factory and the typed
' column accessors read that shared schema. Instance properties read and write column values by
' name through the Columns string constants, and the nullable integer and date columns appear as
' plain values plus HasValue flags. The shared Insert and Update methods copy nine arguments into
' a new instance and save it under the current web or thread user name.
Option Strict Off

Imports SubSonic
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the CA_ConfiguracaoTitulosProgramas table.
    ''' </summary>
    <Serializable()> _
    Public Class ConfiguracaoTitulosPrograma
        Inherits ActiveRecord(Of ConfiguracaoTitulosPrograma)

        ''' <summary>
        ''' Creates an unsaved record. The schema must exist before defaults are applied, and
        ''' MarkNew makes the next Save an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub


        ''' <summary>
        ''' Works like the parameterless constructor, except that when useDatabaseDefaults is True,
        ''' ForceDefaults is used in place of SetDefaults; when it is False, no defaults are applied
        ''' at all.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults = True Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Wraps SetDefaults so that the parameterless, key and column/value constructors share the
        ''' same default-filling step.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub


        ''' <summary>
        ''' Loads the row whose Pk_ConfiguracaoTitulosPrograma equals keyID, after the schema is
        ''' built and defaults are set.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by matching columnName against columnValue. columnName should be one of the
        ''' Columns constants so that it names a column defined in the schema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point for schema setup; the guard in GetTableSchema makes repeated calls do
        ''' nothing once the schema is initialized.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Builds the schema lazily on first access, so shared helpers such as CreateQuery and the
        ''' typed column properties work even before any instance has been constructed.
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
        ''' Builds the column definitions only once, guarded by IsSchemaInitialized. The order in
        ''' which columns are added fixes the positions 0 to 8 that the typed column properties rely
        ''' on.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("CA_ConfiguracaoTitulosProgramas", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colPk_ConfiguracaoTitulosPrograma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The key is not auto-increment, so the caller must supply its value, as Insert
                ' does from its first argument.
                colPk_ConfiguracaoTitulosPrograma.ColumnName = "Pk_ConfiguracaoTitulosPrograma"
                colPk_ConfiguracaoTitulosPrograma.DataType = DbType.Int32
                colPk_ConfiguracaoTitulosPrograma.MaxLength = 0
                colPk_ConfiguracaoTitulosPrograma.AutoIncrement = False
                colPk_ConfiguracaoTitulosPrograma.IsNullable = False
                colPk_ConfiguracaoTitulosPrograma.IsPrimaryKey = True
                colPk_ConfiguracaoTitulosPrograma.IsForeignKey = False
                colPk_ConfiguracaoTitulosPrograma.IsReadOnly = False
                schema.Columns.Add(colPk_ConfiguracaoTitulosPrograma)

                Dim colFk_Nivel As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colFk_Nivel.ColumnName = "Fk_Nivel"
                colFk_Nivel.DataType = DbType.Int32
                colFk_Nivel.MaxLength = 0
                colFk_Nivel.AutoIncrement = False
                ' Fk_Nivel accepts nulls and is not flagged as a foreign key here; the Fk_Nivel
                ' property getter turns a null into 0.
                colFk_Nivel.IsNullable = True
                colFk_Nivel.IsPrimaryKey = False
                colFk_Nivel.IsForeignKey = False
                colFk_Nivel.IsReadOnly = False
                schema.Columns.Add(colFk_Nivel)

                Dim colDisplayTextDominios As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colDisplayTextDominios.ColumnName = "DisplayTextDominios"
                colDisplayTextDominios.DataType = DbType.AnsiString
                ' The three display text columns are ANSI strings of at most 100 characters.
                colDisplayTextDominios.MaxLength = 100
                colDisplayTextDominios.AutoIncrement = False
                colDisplayTextDominios.IsNullable = True
                colDisplayTextDominios.IsPrimaryKey = False
                colDisplayTextDominios.IsForeignKey = False
                colDisplayTextDominios.IsReadOnly = False
                schema.Columns.Add(colDisplayTextDominios)

                Dim colDisplayTextConteudos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colDisplayTextConteudos.ColumnName = "DisplayTextConteudos"
                colDisplayTextConteudos.DataType = DbType.AnsiString
                colDisplayTextConteudos.MaxLength = 100
                colDisplayTextConteudos.AutoIncrement = False
                colDisplayTextConteudos.IsNullable = True
                colDisplayTextConteudos.IsPrimaryKey = False
                colDisplayTextConteudos.IsForeignKey = False
                colDisplayTextConteudos.IsReadOnly = False
                schema.Columns.Add(colDisplayTextConteudos)

                Dim colDisplayTextDesritores As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colDisplayTextDesritores.ColumnName = "DisplayTextDesritores"
                colDisplayTextDesritores.DataType = DbType.AnsiString
                colDisplayTextDesritores.MaxLength = 100
                colDisplayTextDesritores.AutoIncrement = False
                colDisplayTextDesritores.IsNullable = True
                colDisplayTextDesritores.IsPrimaryKey = False
                colDisplayTextDesritores.IsForeignKey = False
                colDisplayTextDesritores.IsReadOnly = False
                schema.Columns.Add(colDisplayTextDesritores)

                Dim colCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colCreatedOn.ColumnName = "CreatedOn"
                colCreatedOn.DataType = DbType.DateTime
                colCreatedOn.MaxLength = 0
                colCreatedOn.AutoIncrement = False
                colCreatedOn.IsNullable = True
                colCreatedOn.IsPrimaryKey = False
                colCreatedOn.IsForeignKey = False
                colCreatedOn.IsReadOnly = False
                schema.Columns.Add(colCreatedOn)

                Dim colCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colCreatedBy.ColumnName = "CreatedBy"
                colCreatedBy.DataType = DbType.AnsiString
                ' CreatedBy and ModifiedBy each hold up to 50 ANSI characters.
                colCreatedBy.MaxLength = 50
                colCreatedBy.AutoIncrement = False
                colCreatedBy.IsNullable = True
                colCreatedBy.IsPrimaryKey = False
                colCreatedBy.IsForeignKey = False
                colCreatedBy.IsReadOnly = False
                schema.Columns.Add(colCreatedBy)

                Dim colModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colModifiedOn.ColumnName = "ModifiedOn"
                colModifiedOn.DataType = DbType.DateTime
                colModifiedOn.MaxLength = 0
                colModifiedOn.AutoIncrement = False
                colModifiedOn.IsNullable = True
                colModifiedOn.IsPrimaryKey = False
                colModifiedOn.IsForeignKey = False
                colModifiedOn.IsReadOnly = False
                schema.Columns.Add(colModifiedOn)

                Dim colModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colModifiedBy.ColumnName = "ModifiedBy"
                colModifiedBy.DataType = DbType.AnsiString
                colModifiedBy.MaxLength = 50
                colModifiedBy.AutoIncrement = False
                colModifiedBy.IsNullable = True
                colModifiedBy.IsPrimaryKey = False
                colModifiedBy.IsForeignKey = False
                colModifiedBy.IsReadOnly = False
                schema.Columns.Add(colModifiedBy)

                ' BaseSchema is what the Schema property returns. Registering the schema with the
                ' provider afterwards lets queries that refer to the table by name find these
                ' column definitions.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_ConfiguracaoTitulosProgramas", schema)
            End If
        End Sub
#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Returns a new SubSonic Query over this table. Going through the Schema property builds
        ''' the schema first if it is not yet built.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region ".ctors and Default Settings"

#End Region

#Region "Public Properties"
        <XmlAttribute("Pk_ConfiguracaoTitulosPrograma")> _
        Public Property Pk_ConfiguracaoTitulosPrograma() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_ConfiguracaoTitulosPrograma)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_ConfiguracaoTitulosPrograma, value)
            End Set
        End Property

        <XmlAttribute("Fk_Nivel")> _
        Public Property Fk_Nivel() As Integer
            Get
                ' A database null reads as 0, so this getter cannot tell a null from a stored
                ' zero; use Fk_NivelHasValue to distinguish them.
                Dim fkNivel As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Nivel)
                If Not fkNivel.HasValue Then
                    Return 0
                Else
                    Return fkNivel.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Assigning through this property always stores a non-null integer. To store null,
                ' set Fk_NivelHasValue to False.
                SetColumnValue(Columns.Fk_Nivel, value)
            End Set
        End Property


        <XmlIgnore()> _
        Public Property Fk_NivelHasValue() As Boolean
            Get
                ' Reports whether the column is actually non-null, independent of the 0 that the
                ' Fk_Nivel getter substitutes.
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Nivel) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim fkNivel As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Nivel)

                ' Setting False clears the column to null. Setting True changes only a null
                ' column, giving it 0, and leaves an existing value untouched; for example, with
                ' Fk_Nivel at 7, setting True keeps 7.
                If value = False Then
                    SetColumnValue(Columns.Fk_Nivel, Nothing)
                ElseIf value = True And fkNivel Is Nothing Then
                    SetColumnValue(Columns.Fk_Nivel, 0)
                End If
            End Set
        End Property


        <XmlAttribute("DisplayTextDominios")> _
        Public Property DisplayTextDominios() As String
            Get
                Return GetColumnValue(Of String)(Columns.DisplayTextDominios)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DisplayTextDominios, value)
            End Set
        End Property

        <XmlAttribute("DisplayTextConteudos")> _
        Public Property DisplayTextConteudos() As String
            Get
                Return GetColumnValue(Of String)(Columns.DisplayTextConteudos)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DisplayTextConteudos, value)
            End Set
        End Property

        <XmlAttribute("DisplayTextDesritores")> _
        Public Property DisplayTextDesritores() As String
            Get
                Return GetColumnValue(Of String)(Columns.DisplayTextDesritores)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DisplayTextDesritores, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A null CreatedOn reads as 1 January 1900, so that date cannot be told apart from
                ' a null without checking CreatedOnHasValue.
                Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property


        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim createdOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

                ' Follows the same pattern as Fk_NivelHasValue. False stores null, while True
                ' fills a null column with the 1900-01-01 placeholder and keeps any existing date.
                If value = False Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value = True And createdOn Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property


        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' Uses the same null-to-1900-01-01 mapping as CreatedOn.
                Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property


        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim modifiedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

                ' False clears ModifiedOn; True replaces a null with 1900-01-01 and leaves any
                ' existing date as it is.
                If value = False Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value = True And modifiedOn Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property


        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region

#Region "Public Methods"


#End Region

#Region "Row Count"

#End Region

#Region "DML Methods"
        ''' <summary>
        ''' Builds a fresh record marked new and saves it as an insert. Fk_Nivel, CreatedOn and
        ''' ModifiedOn are set through their non-nullable properties, so this method always writes
        ''' non-null values to those columns. The primary key must be passed in because the column
        ''' is not auto-increment.
        ''' </summary>
        Public Shared Sub Insert(ByVal varPk_ConfiguracaoTitulosPrograma As Integer, ByVal varFk_Nivel As Integer, ByVal varDisplayTextDominios As String, ByVal varDisplayTextConteudos As String, ByVal varDisplayTextDesritores As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New ConfiguracaoTitulosPrograma()

            item.Pk_ConfiguracaoTitulosPrograma = varPk_ConfiguracaoTitulosPrograma

            item.Fk_Nivel = varFk_Nivel

            item.DisplayTextDominios = varDisplayTextDominios

            item.DisplayTextConteudos = varDisplayTextConteudos

            item.DisplayTextDesritores = varDisplayTextDesritores

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The user name passed to Save comes from the web request when an HTTP context is
            ' active, and otherwise from the thread's current principal, so the method can also
            ' run outside a web request.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Writes all nine columns of the row with the given key without loading that row first.
        ''' Every column that is not meant to change must therefore still be passed its current
        ''' value, or it is overwritten.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ConfiguracaoTitulosPrograma As Integer, ByVal varFk_Nivel As Integer, ByVal varDisplayTextDominios As String, ByVal varDisplayTextConteudos As String, ByVal varDisplayTextDesritores As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New ConfiguracaoTitulosPrograma()

            item.Pk_ConfiguracaoTitulosPrograma = varPk_ConfiguracaoTitulosPrograma

            item.Fk_Nivel = varFk_Nivel

            item.DisplayTextDominios = varDisplayTextDominios

            item.DisplayTextConteudos = varDisplayTextConteudos

            item.DisplayTextDesritores = varDisplayTextDesritores

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Clearing IsNew makes Save treat the record as an existing row, so it updates the row
            ' keyed on Pk_ConfiguracaoTitulosPrograma instead of inserting a new one.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Each typed column property returns the schema column by position, so these indexes must
        ''' stay aligned with the order in which GetTableSchema adds the columns.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ConfiguracaoTitulosProgramaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_NivelColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DisplayTextDominiosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DisplayTextConteudosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property DisplayTextDesritoresColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 8 is the last column added in GetTableSchema, which is ModifiedBy.
                Return Schema.Columns(8)
            End Get
        End Property


#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the column names as shared strings that the properties pass to GetColumnValue and
        ''' SetColumnValue. Each value must match a ColumnName set in GetTableSchema.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, and shared
            ''' fields alone do not satisfy that rule.
            ''' </summary>
            Dim x As Integer

            Public Shared Pk_ConfiguracaoTitulosPrograma As String = "Pk_ConfiguracaoTitulosPrograma"

            Public Shared Fk_Nivel As String = "Fk_Nivel"

            Public Shared DisplayTextDominios As String = "DisplayTextDominios"

            Public Shared DisplayTextConteudos As String = "DisplayTextConteudos"

            Public Shared DisplayTextDesritores As String = "DisplayTextDesritores"

            Public Shared CreatedOn As String = "CreatedOn"

            Public Shared CreatedBy As String = "CreatedBy"

            Public Shared ModifiedOn As String = "ModifiedOn"

            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure

#End Region

    End Class
End Namespace
