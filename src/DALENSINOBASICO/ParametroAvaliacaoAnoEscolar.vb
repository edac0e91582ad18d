' Maps the dbo.C_ParametroAvaliacaoAnoEscolar table onto an ActiveRecord entity for the
' SubSonicProviderEnsinoBasico provider. Every constructor first makes sure the shared column
' schema is built. It then either starts a new record or loads an existing row by key or by a
' column value. Typed properties read and write column values through the base record and turn
' database nulls into fixed fallbacks, and paired HasValue flags expose or set the null state.
' Static Insert and Update helpers fill a fresh instance from arguments and save it under the
' current web or thread user's name.
#Region "Imports"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
#End Region


Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the C_ParametroAvaliacaoAnoEscolar table.
    ''' </summary>
    <Serializable()> _
    Public Class ParametroAvaliacaoAnoEscolar
        Inherits ActiveRecord(Of ParametroAvaliacaoAnoEscolar)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record. SetSQLProps runs first so the shared schema exists before
        ''' SetDefaults works on the columns, and MarkNew flags the instance so a later Save inserts
        ''' a row.
        ''' </summary>
        Public Sub New()
            Me.SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults. ForceDefaults
        ''' runs only when useDatabaseDefaults is True, so with False no defaults step runs before
        ''' MarkNew.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            Me.SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Thin wrapper around the base SetDefaults, used by the parameterless, key and
        ''' column-value constructors.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key value. Defaults are applied before LoadByKey, and
        ''' MarkNew is not called on this path.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by matching columnName against columnValue, using the same
        ''' defaults-then-load order as the key constructor. The names in the Columns structure are
        ''' the column names this table declares.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Entry point every constructor uses to ensure the schema exists. Later calls do nothing
        ''' because GetTableSchema checks IsSchemaInitialized.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Builds the schema lazily on first access. Static members such as CreateQuery and the
        ''' typed column properties can therefore be used before any instance has been constructed.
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
        ''' Declares the columns in a fixed order: key, two integer link columns, the availability
        ''' flag, then the created, modified and deleted audit pairs. The typed column properties
        ''' read Schema.Columns by index, so reordering or inserting an Add here changes which
        ''' column each of them returns.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            ' Skips the whole build once the base reports the schema as initialized, so repeated
            ' constructor calls reuse BaseSchema instead of declaring the columns again.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tbl As New TableSchema.Table("C_ParametroAvaliacaoAnoEscolar", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                tbl.Columns = New TableSchema.TableColumnCollection()
                ' Qualifies the table with the dbo schema for the generated SQL.
                tbl.SchemaName = "dbo"
                'columns

                Dim colvarPk_ParametroAvaliacaoAnoEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarPk_ParametroAvaliacaoAnoEscolar.ColumnName = "PK_ParametroAvaliacaoAnoEscolar"
                colvarPk_ParametroAvaliacaoAnoEscolar.DataType = DbType.Int32
                colvarPk_ParametroAvaliacaoAnoEscolar.MaxLength = 0
                ' The database generates this identity key. Insert never assigns it, and Update
                ' supplies it to target an existing row.
                colvarPk_ParametroAvaliacaoAnoEscolar.AutoIncrement = True
                colvarPk_ParametroAvaliacaoAnoEscolar.IsNullable = False
                colvarPk_ParametroAvaliacaoAnoEscolar.IsPrimaryKey = True
                colvarPk_ParametroAvaliacaoAnoEscolar.IsForeignKey = False
                colvarPk_ParametroAvaliacaoAnoEscolar.IsReadOnly = False

                tbl.Columns.Add(colvarPk_ParametroAvaliacaoAnoEscolar)

                Dim colvarFk_Parametro As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                ' This link column is nullable and declared with IsForeignKey False, so the schema
                ' records no relation to another table for it.
                colvarFk_Parametro.ColumnName = "FK_Parametro"
                colvarFk_Parametro.DataType = DbType.Int32
                colvarFk_Parametro.MaxLength = 0
                colvarFk_Parametro.AutoIncrement = False
                colvarFk_Parametro.IsNullable = True
                colvarFk_Parametro.IsPrimaryKey = False
                colvarFk_Parametro.IsForeignKey = False
                colvarFk_Parametro.IsReadOnly = False

                tbl.Columns.Add(colvarFk_Parametro)

                Dim colvarFk_AnoEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                ' Same declaration as FK_Parametro: a nullable Int32 with no foreign-key flag.
                colvarFk_AnoEscolar.ColumnName = "FK_AnoEscolar"
                colvarFk_AnoEscolar.DataType = DbType.Int32
                colvarFk_AnoEscolar.MaxLength = 0
                colvarFk_AnoEscolar.AutoIncrement = False
                colvarFk_AnoEscolar.IsNullable = True
                colvarFk_AnoEscolar.IsPrimaryKey = False
                colvarFk_AnoEscolar.IsForeignKey = False
                colvarFk_AnoEscolar.IsReadOnly = False

                tbl.Columns.Add(colvarFk_AnoEscolar)

                Dim colvarDisponivel As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarDisponivel.ColumnName = "Disponivel"
                ' Nullable bit column; the Disponivel property reads a null here as False.
                colvarDisponivel.DataType = DbType.Boolean
                colvarDisponivel.MaxLength = 0
                colvarDisponivel.AutoIncrement = False
                colvarDisponivel.IsNullable = True
                colvarDisponivel.IsPrimaryKey = False
                colvarDisponivel.IsForeignKey = False
                colvarDisponivel.IsReadOnly = False

                tbl.Columns.Add(colvarDisponivel)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False

                tbl.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCreatedBy.ColumnName = "CreatedBy"
                ' AnsiString with MaxLength 250 is the declared width shared by all three
                ' user-name audit columns.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False

                tbl.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False

                tbl.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                tbl.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False

                tbl.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False

                tbl.Columns.Add(colvarDeletedBy)



                ' Once BaseSchema is stored, the Schema property returns this table instead of
                ' rebuilding it.
                BaseSchema = tbl
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_ParametroAvaliacaoAnoEscolar", tbl)
            End If
        End Sub

        ''' <summary>
        ''' Starts a SubSonic Query against this table. Reading Schema triggers the schema build if
        ''' it has not happened yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_ParametroAvaliacaoAnoEscolar")> _
        Public Property Pk_ParametroAvaliacaoAnoEscolar() As Integer
            Get
                ' The primary key is non-nullable, so it is read directly as Integer rather than
                ' through a nullable type with a fallback.
                Return GetColumnValue(Of Integer)(Columns.Pk_ParametroAvaliacaoAnoEscolar)
            End Get
            Set(ByVal value As Integer)
                ' Of the two helpers, only Update assigns the key, to address the row it
                ' overwrites.
                SetColumnValue(Columns.Pk_ParametroAvaliacaoAnoEscolar, value)
            End Set
        End Property

        <XmlAttribute("Fk_Parametro")> _
        Public Property Fk_Parametro() As Integer
            Get
                ' A null FK_Parametro reads as 0, so a stored 0 and a null look the same here.
                ' Fk_ParametroHasValue tells them apart.
                Return GetColumnValue(Of Integer?)(Columns.Fk_Parametro).GetValueOrDefault(0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Parametro, value)
            End Set
        End Property
        ''' <summary>
        ''' Exposes and controls the null state of FK_Parametro. It is excluded from XML
        ''' serialization because it is derived from the same column.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ParametroHasValue() As Boolean
            Get
                ' Reading the column as Integer? keeps a null as Nothing instead of collapsing it
                ' to 0 as the value property does.
                If GetColumnValue(Of Integer?)(Columns.Fk_Parametro) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False stores Nothing (null). True on a null column stores 0, and True on a
                ' column that already has a value leaves it unchanged. For example, with the
                ' column null, setting True makes Fk_Parametro read 0 and Fk_ParametroHasValue
                ' read True.
                Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Parametro)
                If Not value Then
                    SetColumnValue(Columns.Fk_Parametro, Nothing)
                ElseIf value And Not prop.HasValue Then
                    SetColumnValue(Columns.Fk_Parametro, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_AnoEscolar")> _
        Public Property Fk_AnoEscolar() As Integer
            Get
                ' Same fallback as Fk_Parametro: a null FK_AnoEscolar reads as 0.
                Return GetColumnValue(Of Integer?)(Columns.Fk_AnoEscolar).GetValueOrDefault(0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_AnoEscolar, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_AnoEscolarHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_AnoEscolar) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Follows the same three-way rule as Fk_ParametroHasValue. False nulls the column,
                ' True fills a null with 0, and True otherwise keeps the current value.
                Dim prop As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AnoEscolar)
                If Not value Then
                    SetColumnValue(Columns.Fk_AnoEscolar, Nothing)
                ElseIf value And Not prop.HasValue Then
                    SetColumnValue(Columns.Fk_AnoEscolar, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Disponivel")> _
        Public Property Disponivel() As Boolean
            Get
                ' A null reads as False, so without DisponivelHasValue a false flag and a missing
                ' value look the same.
                Return GetColumnValue(Of Boolean?)(Columns.Disponivel).GetValueOrDefault(False)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Disponivel, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DisponivelHasValue() As Boolean
            Get
                If GetColumnValue(Of Boolean?)(Columns.Disponivel) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim prop As Boolean? = GetColumnValue(Of Boolean?)(Columns.Disponivel)
                If Not value Then
                    SetColumnValue(Columns.Disponivel, Nothing)
                ElseIf value And Not prop.HasValue Then
                    ' Filling a null Disponivel writes False. The property keeps reading False,
                    ' but the column becomes non-null.
                    SetColumnValue(Columns.Disponivel, False)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A null date reads as 1 January 1900, the same value the HasValue setter writes.
                ' A stored 1900-01-01 and a null therefore both read as that date.
                Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).GetValueOrDefault(New Date(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not prop.HasValue Then
                    ' Filling a null CreatedOn writes the 1900-01-01 fallback date, not the
                    ' current time.
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' String columns have no HasValue pair; the value is returned as a String with no
                ' fallback applied.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' ModifiedOn uses the same 1900-01-01 fallback for null as CreatedOn.
                Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).GetValueOrDefault(New Date(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Same rule as CreatedOnHasValue: False nulls ModifiedOn, and True fills a null
                ' with 1900-01-01.
                Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not prop.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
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

        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                ' DeletedOn reads a null as 1900-01-01, so code checking for a deletion date
                ' should use DeletedOnHasValue.
                Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).GetValueOrDefault(New Date(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.DeletedOn) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False clears DeletedOn to null. True on a null column writes 1900-01-01, which
                ' DeletedOnHasValue then reports as present.
                Dim prop As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not prop.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property

#End Region

#Region "ForeignKey Properties"


#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Index 0 must match the first Add in GetTableSchema; every typed column property below
        ''' depends on that order.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ParametroAvaliacaoAnoEscolarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ParametroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AnoEscolarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DisponivelColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' Index 9 is the last column added, DeletedBy.
                Return Schema.Columns(9)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Builds a new record from the arguments and saves it, leaving the key for the database to
        ''' generate. The integer, boolean and date parameters are non-nullable, so this helper
        ''' writes a non-null value to each of those nullable columns.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Parametro As Integer, ByVal varFk_AnoEscolar As Integer, ByVal varDisponivel As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As New ParametroAvaliacaoAnoEscolar

            item.Fk_Parametro = varFk_Parametro

            item.Fk_AnoEscolar = varFk_AnoEscolar

            item.Disponivel = varDisponivel

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' Picks the name passed to Save. Inside a web request it is the request user's
            ' identity name; otherwise it is the current thread principal's identity name.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites the row with key varPk_ParametroAvaliacaoAnoEscolar without loading it first.
        ''' Every column, including the created audit fields, takes the value passed in.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ParametroAvaliacaoAnoEscolar As Integer, ByVal varFk_Parametro As Integer, ByVal varFk_AnoEscolar As Integer, ByVal varDisponivel As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As New ParametroAvaliacaoAnoEscolar

            item.Pk_ParametroAvaliacaoAnoEscolar = varPk_ParametroAvaliacaoAnoEscolar

            item.Fk_Parametro = varFk_Parametro

            item.Fk_AnoEscolar = varFk_AnoEscolar

            item.Disponivel = varDisponivel

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' Marking the fresh instance as not new makes Save update the row with the given key.
            ' Without this line the call would insert a new row instead.
            item.IsNew = False

            ' Uses the same user-name choice as Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Column-name constants passed to GetColumnValue and SetColumnValue. Each holds the same
        ''' text as the ColumnName declared for that column in GetTableSchema.
        ''' </summary>
        Public Structure Columns

            Dim x As Integer

            ''' <summary>
            ''' The member name uses Pk_ while the stored text is PK_, matching the declared column;
            ''' the string value is what the record uses.
            ''' </summary>
            Public Shared Pk_ParametroAvaliacaoAnoEscolar As String = "PK_ParametroAvaliacaoAnoEscolar"
            Public Shared Fk_Parametro As String = "FK_Parametro"
            Public Shared Fk_AnoEscolar As String = "FK_AnoEscolar"
            Public Shared Disponivel As String = "Disponivel"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
        End Structure

#End Region

    End Class

End Namespace
