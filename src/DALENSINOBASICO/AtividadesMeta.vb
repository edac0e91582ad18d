' Maps rows of the CA_AtividadesMetas table onto an active-record object with one typed property
' per column, read and written through the inherited GetColumnValue and SetColumnValue by the
' names in the Columns structure. The table schema is built once, stored in the inherited
' BaseSchema and registered with the SubSonicProviderEnsinoBasico provider; each constructor,
' Schema and CreateQuery trigger that build first, so it is in place before any column access.
' Nullable integer and date columns appear as plain values with fallbacks (0 or 1 Jan 1900), and a
' matching HasValue property tells a real null from the fallback. The shared Insert and Update
' methods fill a fresh instance from arguments and save it under the current web or thread user
' name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel

Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the CA_AtividadesMetas table.
    ''' </summary>
    <Serializable()> _
    Public Class AtividadesMeta
        Inherits ActiveRecord(Of AtividadesMeta)
#Region " Constructors "

        ''' <summary>
        ''' Order matters: the schema must exist before defaults are applied to its columns, and
        ''' MarkNew makes the later Save insert a row rather than update one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()

        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is True the column defaults are taken through ForceDefaults
        ''' instead of SetDefaults; when False, neither default step runs and the columns start
        ''' unset.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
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
        ''' Loads the row whose primary key equals keyID; SetDefaults runs first, so default column
        ''' values are in place before the loaded values are applied.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by matching one named column against a value instead of the key; columnName should
        ''' be one of the names in the Columns structure.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region " Schema and Query Accessor     "

        ''' <summary>
        ''' Shared, so the schema belongs to the type and is built at most once, however many
        ''' instances are created.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Lazy accessor: on first use it builds the schema. The typed column properties and
        ''' CreateQuery all go through here, so they work even before any instance exists.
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

            ' Guard so repeated construction neither rebuilds the column list nor registers the
            ' table with the provider a second time.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tblSchema As New TableSchema.Table("CA_AtividadesMetas", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                tblSchema.Columns = New TableSchema.TableColumnCollection()
                tblSchema.SchemaName = "dbo"

                '**** Single Key ***** 
                Dim col0 As New TableSchema.TableColumn(tblSchema)
                col0.ColumnName = "PK_AtividadesMetas"
                col0.DataType = DbType.Int32
                col0.MaxLength = 0
                ' AutoIncrement marks the key as assigned by the database on insert, which is why
                ' Insert never sets Pk_AtividadesMetas.
                col0.AutoIncrement = True
                col0.IsNullable = False
                col0.IsPrimaryKey = True
                col0.IsForeignKey = False
                col0.IsReadOnly = False

                tblSchema.Columns.Add(col0)

                Dim col1 As New TableSchema.TableColumn(tblSchema)
                col1.ColumnName = "TempoLetivo"
                col1.DataType = DbType.Int32
                col1.MaxLength = 0
                col1.AutoIncrement = False
                col1.IsNullable = True
                col1.IsPrimaryKey = False
                col1.IsForeignKey = False
                col1.IsReadOnly = False

                tblSchema.Columns.Add(col1)

                Dim col2 As New TableSchema.TableColumn(tblSchema)
                col2.ColumnName = "FK_Turma"
                col2.DataType = DbType.Int32
                col2.MaxLength = 0
                col2.AutoIncrement = False
                col2.IsNullable = True
                col2.IsPrimaryKey = False
                col2.IsForeignKey = False
                col2.IsReadOnly = False

                tblSchema.Columns.Add(col2)

                Dim col3 As New TableSchema.TableColumn(tblSchema)
                col3.ColumnName = "DiaDoAno"
                col3.DataType = DbType.DateTime
                col3.MaxLength = 0
                col3.AutoIncrement = False
                col3.IsNullable = True
                col3.IsPrimaryKey = False
                col3.IsForeignKey = False
                col3.IsReadOnly = False

                tblSchema.Columns.Add(col3)

                Dim col4 As New TableSchema.TableColumn(tblSchema)
                ' Column names here must match the strings in the Columns structure exactly, since
                ' property access looks columns up by those strings.
                col4.ColumnName = "Actividades"
                col4.DataType = DbType.AnsiString
                ' AnsiString with length 8000 describes a non-Unicode text column of up to 8000
                ' characters; longer Actividades text will not fit it.
                col4.MaxLength = 8000
                col4.AutoIncrement = False
                col4.IsNullable = True
                col4.IsPrimaryKey = False
                col4.IsForeignKey = False
                col4.IsReadOnly = False

                tblSchema.Columns.Add(col4)

                Dim col5 As New TableSchema.TableColumn(tblSchema)
                col5.ColumnName = "CreatedOn"
                col5.DataType = DbType.DateTime
                col5.MaxLength = 0
                col5.AutoIncrement = False
                col5.IsNullable = True
                col5.IsPrimaryKey = False
                col5.IsForeignKey = False
                col5.IsReadOnly = False

                tblSchema.Columns.Add(col5)

                Dim col6 As New TableSchema.TableColumn(tblSchema)
                col6.ColumnName = "CreatedBy"
                col6.DataType = DbType.AnsiString
                col6.MaxLength = 50
                col6.AutoIncrement = False
                col6.IsNullable = True
                col6.IsPrimaryKey = False
                col6.IsForeignKey = False
                col6.IsReadOnly = False

                tblSchema.Columns.Add(col6)

                Dim col7 As New TableSchema.TableColumn(tblSchema)
                col7.ColumnName = "ModifiedOn"
                col7.DataType = DbType.DateTime
                col7.MaxLength = 0
                col7.AutoIncrement = False
                col7.IsNullable = True
                col7.IsPrimaryKey = False
                col7.IsForeignKey = False
                col7.IsReadOnly = False

                tblSchema.Columns.Add(col7)

                Dim col8 As New TableSchema.TableColumn(tblSchema)
                col8.ColumnName = "ModifiedBy"
                col8.DataType = DbType.AnsiString
                col8.MaxLength = 50
                col8.AutoIncrement = False
                col8.IsNullable = True
                col8.IsPrimaryKey = False
                col8.IsForeignKey = False
                col8.IsReadOnly = False

                tblSchema.Columns.Add(col8)

                Dim col9 As New TableSchema.TableColumn(tblSchema)
                col9.ColumnName = "FK_Sumario"
                col9.DataType = DbType.Int32
                col9.MaxLength = 0
                col9.AutoIncrement = False
                col9.IsNullable = True
                col9.IsPrimaryKey = False
                col9.IsForeignKey = False
                col9.IsReadOnly = False

                tblSchema.Columns.Add(col9)

                Dim col10 As New TableSchema.TableColumn(tblSchema)
                col10.ColumnName = "HoraInicio"
                col10.DataType = DbType.AnsiString
                col10.MaxLength = 50
                col10.AutoIncrement = False
                col10.IsNullable = True
                col10.IsPrimaryKey = False
                col10.IsForeignKey = False
                col10.IsReadOnly = False

                tblSchema.Columns.Add(col10)

                Dim col11 As New TableSchema.TableColumn(tblSchema)
                col11.ColumnName = "HoraTermo"
                col11.DataType = DbType.AnsiString
                col11.MaxLength = 50
                col11.AutoIncrement = False
                col11.IsNullable = True
                col11.IsPrimaryKey = False
                col11.IsForeignKey = False
                col11.IsReadOnly = False

                tblSchema.Columns.Add(col11)

                ' The schema is stored before being registered, so the inherited initialized check
                ' sees it and later calls skip this whole block.
                BaseSchema = tblSchema
                ' Add this schema to the provider.
                ' This is needed to help some of the more complicated Query functionality (Joins, Willcards, etc)
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_AtividadesMetas", tblSchema)
            End If
        End Sub

#End Region

#Region " Query Accessor"
        ''' <summary>
        ''' Going through Schema builds it on demand, so a query can be created without first making
        ''' an instance.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region " Props "

        ''' <summary>
        ''' The key is read as a non-nullable Integer, unlike the other integer columns, because the
        ''' schema declares it not nullable.
        ''' </summary>
        <XmlAttribute("Pk_AtividadesMetas")> _
        Public Property Pk_AtividadesMetas() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_AtividadesMetas)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_AtividadesMetas, value)
            End Set
        End Property

        <XmlAttribute("TempoLetivo")> _
        Public Property TempoLetivo() As Integer
            Get
                ' A null TempoLetivo reads as 0, so 0 from this getter may mean either a stored 0
                ' or no value; check TempoLetivoHasValue to tell them apart.
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.TempoLetivo).GetValueOrDefault(0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.TempoLetivo, value)
            End Set
        End Property

        ''' <summary>
        ''' Reads True only when the column holds a non-null value. Setting False clears the column
        ''' to null; setting True fills 0 only when it is null and leaves an existing value alone,
        ''' so with TempoLetivo = 5, setting True keeps 5.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TempoLetivoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.TempoLetivo) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.TempoLetivo)
                If (Not value) Then
                    SetColumnValue(Columns.TempoLetivo, Nothing)
                ElseIf (value And result Is Nothing) Then
                    SetColumnValue(Columns.TempoLetivo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Turma")> _
        Public Property Fk_Turma() As Integer
            Get
                ' Same null-to-0 rule as TempoLetivo; an Fk_Turma of 0 is ambiguous without
                ' Fk_TurmaHasValue.
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma).GetValueOrDefault(0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Turma, value)
            End Set
        End Property

        ''' <summary>
        ''' Follows the TempoLetivoHasValue pattern for FK_Turma: False clears to null, True on a
        ''' null column stores 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_TurmaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_Turma, Nothing)
                ElseIf (value And result Is Nothing) Then
                    SetColumnValue(Columns.Fk_Turma, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DiaDoAno")> _
        Public Property DiaDoAno() As DateTime
            Get
                ' A null date reads as 1 Jan 1900 rather than DateTime.MinValue, so callers
                ' comparing against that date are treated as seeing "no value".
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DiaDoAno).GetValueOrDefault(New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DiaDoAno, value)
            End Set
        End Property

        ''' <summary>
        ''' Tells a real null DiaDoAno from the 1900 fallback; setting True on a null column stores
        ''' 1 Jan 1900 as an actual value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DiaDoAnoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DiaDoAno) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.DiaDoAno)
                If (Not value) Then
                    SetColumnValue(Columns.DiaDoAno, Nothing)
                ElseIf (value And result Is Nothing) Then
                    SetColumnValue(Columns.DiaDoAno, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("Actividades")> _
        Public Property Actividades() As String
            Get
                ' String columns have no HasValue companion; a null column comes back as Nothing
                ' and must be handled by the caller.
                Return GetColumnValue(Of String)(Columns.Actividades)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Actividades, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' Same 1 Jan 1900 fallback as DiaDoAno; a null CreatedOn is reported through
                ' CreatedOnHasValue.
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null CreatedOn writes 1 Jan 1900 as a stored value, which is then
        ''' indistinguishable from a real date of that day.
        ''' </summary>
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
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If (Not value) Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf (value And result Is Nothing) Then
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
                ' Like CreatedOn: a null ModifiedOn reads as 1 Jan 1900.
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' False clears ModifiedOn to null; True only fills the 1900 date when the column is
        ''' currently null.
        ''' </summary>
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
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If (Not value) Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf (value And result Is Nothing) Then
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

        <XmlAttribute("Fk_Sumario")> _
        Public Property Fk_Sumario() As Integer
            Get
                ' Null FK_Sumario reads as 0, as with the other nullable integer columns.
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Sumario).GetValueOrDefault(0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Sumario, value)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as the other HasValue properties, with 0 as the value stored when set True
        ''' on a null column.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_SumarioHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Sumario) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Sumario)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_Sumario, Nothing)
                ElseIf (value And result Is Nothing) Then
                    SetColumnValue(Columns.Fk_Sumario, 0)
                End If
            End Set
        End Property

        <XmlAttribute("HoraInicio")> _
        Public Property HoraInicio() As String
            Get
                ' HoraInicio and HoraTermo are held as text of up to 50 characters, not as times,
                ' so no parsing or range check happens here.
                Return GetColumnValue(Of String)(Columns.HoraInicio)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.HoraInicio, value)
            End Set
        End Property

        <XmlAttribute("HoraTermo")> _
        Public Property HoraTermo() As String
            Get
                Return GetColumnValue(Of String)(Columns.HoraTermo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.HoraTermo, value)
            End Set
        End Property

#End Region

#Region " ObjectDataSource support "

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varTempoLetivo As Integer, ByVal varFk_Turma As Integer, ByVal varDiaDoAno As DateTime, ByVal varActividades As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_Sumario As Integer, ByVal varHoraInicio As String, ByVal varHoraTermo As String)
            ' The parameterless constructor marks the item new, so Save below inserts. Every
            ' value-typed argument is written through its setter, so those columns are saved with
            ' the given value (for example 0 or a date) and never as null; only the string
            ' arguments can produce nulls.
            Dim item As New AtividadesMeta()

            item.TempoLetivo = varTempoLetivo

            item.Fk_Turma = varFk_Turma

            item.DiaDoAno = varDiaDoAno

            item.Actividades = varActividades

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.Fk_Sumario = varFk_Sumario

            item.HoraInicio = varHoraInicio

            item.HoraTermo = varHoraTermo


            ' Within a web request the user name comes from the request's authenticated identity;
            ' outside one it falls back to the current thread principal, and that name is passed
            ' to Save.
            If (System.Web.HttpContext.Current IsNot Nothing) Then

                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else


                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_AtividadesMetas As Integer, ByVal varTempoLetivo As Integer, ByVal varFk_Turma As Integer, ByVal varDiaDoAno As DateTime, ByVal varActividades As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_Sumario As Integer, ByVal varHoraInicio As String, ByVal varHoraTermo As String)
            ' Builds a fresh unloaded instance rather than reading the row, so every column is
            ' overwritten with the supplied arguments, including CreatedOn and CreatedBy.
            Dim item As New AtividadesMeta()

            item.Pk_AtividadesMetas = varPk_AtividadesMetas

            item.TempoLetivo = varTempoLetivo

            item.Fk_Turma = varFk_Turma

            item.DiaDoAno = varDiaDoAno

            item.Actividades = varActividades

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.Fk_Sumario = varFk_Sumario

            item.HoraInicio = varHoraInicio

            item.HoraTermo = varHoraTermo

            ' Clearing IsNew makes Save issue an update keyed by Pk_AtividadesMetas instead of an
            ' insert; without it a new row would be added.
            item.IsNew = False

            ' Same user-name choice as in Insert: request identity when there is an HttpContext,
            ' otherwise the thread principal.
            If (System.Web.HttpContext.Current IsNot Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Positional lookups into Schema.Columns; each index relies on the Add order in
        ''' GetTableSchema, for example index 9 is FK_Sumario.
        ''' </summary>
        Public Shared ReadOnly Property Pk_AtividadesMetasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property


        Public Shared ReadOnly Property TempoLetivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property


        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property


        Public Shared ReadOnly Property DiaDoAnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property


        Public Shared ReadOnly Property ActividadesColumn() As TableSchema.TableColumn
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
                Return Schema.Columns(8)
            End Get
        End Property


        Public Shared ReadOnly Property Fk_SumarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property


        Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property HoraTermoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property


#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names used by the property accessors, so a column rename is
        ''' made here and in the schema together.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, which is the
            ''' only role of this field.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' The value keeps the database spelling, for example PK_ and FK_ in upper case, even
            ''' where the member name uses Pk_ or Fk_.
            ''' </summary>
            Public Shared Pk_AtividadesMetas As String = "PK_AtividadesMetas"
            Public Shared TempoLetivo As String = "TempoLetivo"
            Public Shared Fk_Turma As String = "FK_Turma"
            Public Shared DiaDoAno As String = "DiaDoAno"
            Public Shared Actividades As String = "Actividades"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared Fk_Sumario As String = "FK_Sumario"
            Public Shared HoraInicio As String = "HoraInicio"
            Public Shared HoraTermo As String = "HoraTermo"
        End Structure

#End Region

    End Class

End Namespace
