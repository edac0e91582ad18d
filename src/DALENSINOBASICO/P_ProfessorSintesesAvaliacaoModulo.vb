' Maps rows of the P_ProfessorSintesesAvaliacaoModulo table in the SubSonicProviderEnsinoBasico
' data source onto objects, and provides a list type that can drop loaded items failing its
' equality conditions. The record class builds its table schema once, registers it with the
' provider, and every constructor, property and query then works through that shared schema. The
' ordinal column accessors therefore depend on the order in which the columns are added. Nullable
' columns are exposed as non-nullable properties, each paired with a HasValue flag that reads and
' writes the null state. The static Insert and Update helpers fill a fresh record from their
' arguments and save it under the current web or thread user name.
Imports System
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Strongly-typed collection for the ProfessorSintesesAvaliacaoModulo class.
    ''' </summary>
    <Serializable()> _
    Public Class ProfessorSintesesAvaliacaoModuloCollection
        Inherits ActiveList(Of ProfessorSintesesAvaliacaoModulo, ProfessorSintesesAvaliacaoModuloCollection)

        Public Sub New()
        End Sub
        ''' <summary>
        ''' Filters the items already loaded, in memory rather than in the database, against the
        ''' list's where conditions, and returns the same list after removing items from it. Only
        ''' Equals comparisons can remove an item; a condition with any other comparison never
        ''' causes removal. An item is removed as soon as one Equals condition fails, so the
        ''' conditions combine as AND. Example: with Integer conditions Periodo = 2 and Fk_Avaliacao
        ''' = 7, an item with Periodo 2 and Fk_Avaliacao 5 passes the first check and is removed at
        ''' the second.
        ''' </summary>
        Public Function Filter() As ProfessorSintesesAvaliacaoModuloCollection
            ' Walks backwards so that removing the item at index i does not shift the items at
            ' lower indices that are still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ProfessorSintesesAvaliacaoModulo = Me(i)
                For Each wx As Where In Me.wheres
                    ' Reset for each condition, so only the current condition decides whether the
                    ' item goes.
                    Dim isMatch As Boolean = False
                    ' ColumnName must match a public property name, case ignored. The key
                    ' and foreign-key properties are spelled Pk_ and Fk_, while their names in
                    ' Columns start with PK_ and FK_.
                    Dim pinfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(wx.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pinfo.CanRead Then
                        ' The public property is read, not the raw column. A null numeric column
                        ' is therefore compared as 0, and a null date as the fixed date its getter
                        ' builds, so a Nothing parameter value does not match such an item and the
                        ' item is removed.
                        Dim colValue As Object = pinfo.GetValue(item, Nothing)
                        Select Case wx.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals on a boxed value also compares types, so an
                                ' Integer property never equals a Long or String parameter, and
                                ' such an item is removed. The String properties return Nothing
                                ' for a null column, which matches only a Nothing parameter value.
                                If Not Object.Equals(colValue, wx.ParameterValue) Then
                                    isMatch = True
                                End If
                        End Select
                    End If

                    If isMatch Then
                        Me.Remove(item)
                        ' Stops checking the remaining conditions once the item is gone, so it is
                        ' never removed twice.
                        Exit For
                    End If
                Next
            Next

            ' The list is changed in place, and the same instance is returned so calls can be
            ' chained.
            Return Me
        End Function


    End Class
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the P_ProfessorSintesesAvaliacaoModulo table.
    ''' </summary>
    <Serializable()> _
    Public Class ProfessorSintesesAvaliacaoModulo
        Inherits ActiveRecord(Of ProfessorSintesesAvaliacaoModulo)

#Region ".ctors and Default Settings"
        ''' <summary>
        ''' Constructor for a new, unsaved record. It builds the shared schema if needed, applies
        ''' the defaults, and marks the record new so that Save inserts it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults. With True it
        ''' applies the database defaults through ForceDefaults; with False neither default step
        ''' runs.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Wrapper around SetDefaults, called by each constructor that starts from the class
        ''' defaults.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' The schema is built first because loading needs the key column. Defaults are set before
        ''' the load, so values read from the row replace them.
        ''' </summary>
        Public Sub New(keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by a column name and value. The name is compared against the database column
        ''' names, such as those held in Columns (for example FK_Avaliacao), not against the Pk_ and
        ''' Fk_ property spellings.
        ''' </summary>
        Public Sub New(columnName As String, columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Each constructor calls this before anything else, so the shared schema exists before any
        ''' column is read or written.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Builds the schema lazily on first access, so static members such as CreateQuery and the
        ''' typed column accessors work before any instance exists.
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
            ' The IsSchemaInitialized guard stops the table from being built and registered twice;
            ' later calls do nothing.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tbl As TableSchema.Table = New TableSchema.Table("P_ProfessorSintesesAvaliacaoModulo", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                tbl.Columns = New TableSchema.TableColumnCollection()
                tbl.SchemaName = "dbo"
                'columns

                Dim colvarPkProfessorSinteseAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                ' The key is generated by the database and cannot be null. It is therefore the
                ' only Integer column read as a plain Integer, with no HasValue partner.
                colvarPkProfessorSinteseAvaliacao.ColumnName = "PK_ProfessorSinteseAvaliacao"
                colvarPkProfessorSinteseAvaliacao.DataType = DbType.Int32
                colvarPkProfessorSinteseAvaliacao.MaxLength = 0
                colvarPkProfessorSinteseAvaliacao.AutoIncrement = True
                colvarPkProfessorSinteseAvaliacao.IsNullable = False
                colvarPkProfessorSinteseAvaliacao.IsPrimaryKey = True
                colvarPkProfessorSinteseAvaliacao.IsForeignKey = False
                colvarPkProfessorSinteseAvaliacao.IsReadOnly = False
                ' Columns are added in a fixed order, and the position of each Add is the index
                ' used by the matching typed column accessor. The positions run from 0 for this
                ' key to 12 for NotaPositiva.
                tbl.Columns.Add(colvarPkProfessorSinteseAvaliacao)

                Dim colvarFkParametroCurriculoModulo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFkParametroCurriculoModulo.ColumnName = "FK_ParametroCurriculoModulo"
                colvarFkParametroCurriculoModulo.DataType = DbType.Int32
                colvarFkParametroCurriculoModulo.MaxLength = 0
                colvarFkParametroCurriculoModulo.AutoIncrement = False
                ' Each nullable Int32 column is read through Integer? in its getter and gets a
                ' HasValue property to expose the null state.
                colvarFkParametroCurriculoModulo.IsNullable = True
                colvarFkParametroCurriculoModulo.IsPrimaryKey = False
                colvarFkParametroCurriculoModulo.IsForeignKey = False
                colvarFkParametroCurriculoModulo.IsReadOnly = False
                tbl.Columns.Add(colvarFkParametroCurriculoModulo)

                Dim colvarFkAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFkAvaliacao.ColumnName = "FK_Avaliacao"
                colvarFkAvaliacao.DataType = DbType.Int32
                colvarFkAvaliacao.MaxLength = 0
                colvarFkAvaliacao.AutoIncrement = False
                colvarFkAvaliacao.IsNullable = True
                colvarFkAvaliacao.IsPrimaryKey = False
                colvarFkAvaliacao.IsForeignKey = False
                colvarFkAvaliacao.IsReadOnly = False
                tbl.Columns.Add(colvarFkAvaliacao)

                Dim colvarFkAlinea As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFkAlinea.ColumnName = "FK_Alinea"
                colvarFkAlinea.DataType = DbType.Int32
                colvarFkAlinea.MaxLength = 0
                colvarFkAlinea.AutoIncrement = False
                colvarFkAlinea.IsNullable = True
                colvarFkAlinea.IsPrimaryKey = False
                colvarFkAlinea.IsForeignKey = False
                colvarFkAlinea.IsReadOnly = False
                tbl.Columns.Add(colvarFkAlinea)

                Dim colvarFkLinhaMatriculaNota As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFkLinhaMatriculaNota.ColumnName = "FK_LinhaMatriculaNota"
                colvarFkLinhaMatriculaNota.DataType = DbType.Int32
                colvarFkLinhaMatriculaNota.MaxLength = 0
                colvarFkLinhaMatriculaNota.AutoIncrement = False
                colvarFkLinhaMatriculaNota.IsNullable = True
                colvarFkLinhaMatriculaNota.IsPrimaryKey = False
                colvarFkLinhaMatriculaNota.IsForeignKey = False
                colvarFkLinhaMatriculaNota.IsReadOnly = False
                tbl.Columns.Add(colvarFkLinhaMatriculaNota)

                Dim colvarPeriodo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarPeriodo.ColumnName = "Periodo"
                colvarPeriodo.DataType = DbType.Int32
                colvarPeriodo.MaxLength = 0
                colvarPeriodo.AutoIncrement = False
                colvarPeriodo.IsNullable = True
                colvarPeriodo.IsPrimaryKey = False
                colvarPeriodo.IsForeignKey = False
                colvarPeriodo.IsReadOnly = False
                tbl.Columns.Add(colvarPeriodo)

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
                colvarCreatedBy.DataType = DbType.AnsiString
                ' AnsiString columns hold non-Unicode text, and MaxLength gives their length
                ' limit. The numeric, date and bit columns use 0.
                colvarCreatedBy.MaxLength = 50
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
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tbl.Columns.Add(colvarModifiedBy)

                Dim colvarNota As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarNota.ColumnName = "Nota"
                colvarNota.DataType = DbType.AnsiString
                colvarNota.MaxLength = 50
                colvarNota.AutoIncrement = False
                colvarNota.IsNullable = True
                colvarNota.IsPrimaryKey = False
                colvarNota.IsForeignKey = False
                colvarNota.IsReadOnly = False
                tbl.Columns.Add(colvarNota)

                Dim colvarNotaDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarNotaDescricao.ColumnName = "NotaDescricao"
                colvarNotaDescricao.DataType = DbType.AnsiString
                ' NotaDescricao is the one text column longer than 50, at 250.
                colvarNotaDescricao.MaxLength = 250
                colvarNotaDescricao.AutoIncrement = False
                colvarNotaDescricao.IsNullable = True
                colvarNotaDescricao.IsPrimaryKey = False
                colvarNotaDescricao.IsForeignKey = False
                colvarNotaDescricao.IsReadOnly = False
                tbl.Columns.Add(colvarNotaDescricao)

                Dim colvarNotaPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarNotaPositiva.ColumnName = "NotaPositiva"
                ' Nullable bit column, exposed as a Boolean that reads False for null, alongside
                ' NotaPositivaHasValue.
                colvarNotaPositiva.DataType = DbType.Boolean
                colvarNotaPositiva.MaxLength = 0
                colvarNotaPositiva.AutoIncrement = False
                colvarNotaPositiva.IsNullable = True
                colvarNotaPositiva.IsPrimaryKey = False
                colvarNotaPositiva.IsForeignKey = False
                colvarNotaPositiva.IsReadOnly = False
                tbl.Columns.Add(colvarNotaPositiva)

                ' BaseSchema is assigned before registration, so from this point the Schema
                ' property returns this table without rebuilding it.
                BaseSchema = tbl
                ' Add this schema to the provider.
                ' So we can query it later.
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_ProfessorSintesesAvaliacaoModulo", tbl)
            End If
        End Sub

        ''' <summary>
        ''' Starts a query on this table from the shared schema. Reading Schema builds the schema if
        ''' no instance has been created yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"
        ''' <summary>
        ''' The XML attribute name follows the property's Pk_ spelling, not the PK_ spelling of the
        ''' database column.
        ''' </summary>
        <XmlAttribute("Pk_ProfessorSinteseAvaliacao")> _
        Public Property Pk_ProfessorSinteseAvaliacao() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorSinteseAvaliacao)
            End Get
            Set(value As Integer)
                ' Update sets this before saving, and it identifies the row to overwrite.
                SetColumnValue(Columns.Pk_ProfessorSinteseAvaliacao, value)
            End Set
        End Property

        <XmlAttribute("Fk_ParametroCurriculoModulo")> _
        Public Property Fk_ParametroCurriculoModulo() As Integer
            Get
                ' A null column reads as 0, so 0 alone cannot tell a missing value from a stored
                ' 0. Fk_ParametroCurriculoModuloHasValue separates the two cases.
                Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ParametroCurriculoModulo)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(value As Integer)
                ' Setting any value, 0 included, makes the column non-null; only the HasValue
                ' setter writes null.
                SetColumnValue(Columns.Fk_ParametroCurriculoModulo, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore leaves the null state out of XML. A null column is written through its partner
        ''' attribute as 0, so after reading the XML back the column holds 0 rather than null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ParametroCurriculoModuloHasValue() As Boolean
            Get
                ' True whenever the column holds a value, including 0.
                If GetColumnValue(Of Integer?)(Columns.Fk_ParametroCurriculoModulo) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' The current value is read first, so that setting True does not overwrite a value
                ' that is already there.
                Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ParametroCurriculoModulo)
                If Not value Then
                    ' False clears the column to database NULL.
                    SetColumnValue(Columns.Fk_ParametroCurriculoModulo, Nothing)
                ElseIf value And Not val.HasValue Then
                    ' True on a null column stores 0. Example: if the column is null, setting the
                    ' flag True stores 0 and the flag then reads True; if the column holds 5,
                    ' setting True leaves 5 in place.
                    SetColumnValue(Columns.Fk_ParametroCurriculoModulo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Avaliacao")> _
        Public Property Fk_Avaliacao() As Integer
            Get
                ' Same rule as Fk_ParametroCurriculoModulo: null reads as 0, and
                ' Fk_AvaliacaoHasValue tells it apart from a stored 0.
                Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Avaliacao)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Avaliacao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_AvaliacaoHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Avaliacao) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Avaliacao)
                If Not value Then
                    ' False writes NULL; True below stores 0 only if the column is currently null.
                    SetColumnValue(Columns.Fk_Avaliacao, Nothing)
                ElseIf value And Not val.HasValue Then
                    SetColumnValue(Columns.Fk_Avaliacao, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Alinea")> _
        Public Property Fk_Alinea() As Integer
            Get
                ' Null reads as 0; use Fk_AlineaHasValue to tell a null from a stored 0.
                Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Alinea)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Alinea, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_AlineaHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Alinea) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Alinea)
                If Not value Then
                    SetColumnValue(Columns.Fk_Alinea, Nothing)
                ElseIf value And Not val.HasValue Then
                    SetColumnValue(Columns.Fk_Alinea, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_LinhaMatriculaNota")> _
        Public Property Fk_LinhaMatriculaNota() As Integer
            Get
                ' Null reads as 0; use Fk_LinhaMatriculaNotaHasValue to tell a null from a stored
                ' 0.
                Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_LinhaMatriculaNota)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_LinhaMatriculaNota, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_LinhaMatriculaNotaHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_LinhaMatriculaNota) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_LinhaMatriculaNota)
                If Not value Then
                    SetColumnValue(Columns.Fk_LinhaMatriculaNota, Nothing)
                ElseIf value And Not val.HasValue Then
                    SetColumnValue(Columns.Fk_LinhaMatriculaNota, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Periodo")> _
        Public Property Periodo() As Integer
            Get
                ' Example: a null Periodo reads 0 and PeriodoHasValue reads False. Setting
                ' PeriodoHasValue to True stores 0, and setting it to False stores NULL again.
                Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Periodo)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Periodo, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property PeriodoHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Periodo) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Periodo)
                If Not value Then
                    SetColumnValue(Columns.Periodo, Nothing)
                ElseIf value And Not val.HasValue Then
                    SetColumnValue(Columns.Periodo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A null CreatedOn reads as the fixed date built in the else branch. Code that
                ' must know whether a date was ever set has to check CreatedOnHasValue.
                Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If val IsNot Nothing Then
                    Return val.Value
                Else
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(value As DateTime)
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
            Set(value As Boolean)
                Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not val.HasValue Then
                    ' Setting the flag True on a null column stores that same fixed date, so the
                    ' getter returns the same value before and after the change.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' String columns carry their own null, so they have no HasValue partner.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' Same rule as CreatedOn: a null value reads as the fixed date, and
                ' ModifiedOnHasValue separates that case from a stored value.
                Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If val IsNot Nothing Then
                    Return val.Value
                Else
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(value As DateTime)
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
            Set(value As Boolean)
                Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not val.HasValue Then
                    ' Stores the same fixed date that the getter already returned for the null
                    ' column.
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        <XmlAttribute("Nota")> _
        Public Property Nota() As String
            Get
                ' Text column limited to 50 in the schema; the setter passes the value on
                ' unchanged.
                Return GetColumnValue(Of String)(Columns.Nota)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Nota, value)
            End Set
        End Property

        <XmlAttribute("NotaDescricao")> _
        Public Property NotaDescricao() As String
            Get
                Return GetColumnValue(Of String)(Columns.NotaDescricao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.NotaDescricao, value)
            End Set
        End Property

        <XmlAttribute("NotaPositiva")> _
        Public Property NotaPositiva() As Boolean
            Get
                ' Null reads as False, the same as a stored False; NotaPositivaHasValue separates
                ' the two.
                Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.NotaPositiva)
                If Not val.HasValue Then
                    Return False
                Else
                    Return val.Value
                End If
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.NotaPositiva, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NotaPositivaHasValue() As Boolean
            Get
                If GetColumnValue(Of Boolean?)(Columns.NotaPositiva) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.NotaPositiva)
                If Not value Then
                    SetColumnValue(Columns.NotaPositiva, Nothing)
                ElseIf value And Not val.HasValue Then
                    ' True on a null column stores False, matching what the getter already
                    ' returned.
                    SetColumnValue(Columns.NotaPositiva, False)
                End If
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' Creates and saves a new row. Every argument is non-nullable, so each column gets a
        ''' value: passing 0 stores 0, not NULL, and no column can be left null through this method.
        ''' The key is not an argument because the database generates it, and it is not returned.
        ''' </summary>
        Public Shared Sub Insert(varFk_ParametroCurriculoModulo As Integer, varFk_Avaliacao As Integer, varFk_Alinea As Integer, varFk_LinhaMatriculaNota As Integer, varPeriodo As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varNota As String, varNotaDescricao As String, varNotaPositiva As Boolean)
            ' The parameterless constructor marks the record new, so the Save below inserts it.
            Dim item As New ProfessorSintesesAvaliacaoModulo()

            item.Fk_ParametroCurriculoModulo = varFk_ParametroCurriculoModulo
            item.Fk_Avaliacao = varFk_Avaliacao
            item.Fk_Alinea = varFk_Alinea
            item.Fk_LinhaMatriculaNota = varFk_LinhaMatriculaNota
            item.Periodo = varPeriodo
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.Nota = varNota
            item.NotaDescricao = varNotaDescricao
            item.NotaPositiva = varNotaPositiva

            ' Inside an ASP.NET request the web user's name is passed to Save; otherwise the
            ' current thread principal's name is used.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites the row with key varPk_ProfessorSinteseAvaliacao without loading it first.
        ''' Every column, CreatedOn and CreatedBy included, takes the argument's value, so callers
        ''' must pass the existing values for any field they do not mean to change.
        ''' </summary>
        Public Shared Sub Update(varPk_ProfessorSinteseAvaliacao As Integer, varFk_ParametroCurriculoModulo As Integer, varFk_Avaliacao As Integer, varFk_Alinea As Integer, varFk_LinhaMatriculaNota As Integer, varPeriodo As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varNota As String, varNotaDescricao As String, varNotaPositiva As Boolean)
            Dim item As New ProfessorSintesesAvaliacaoModulo()

            item.Pk_ProfessorSinteseAvaliacao = varPk_ProfessorSinteseAvaliacao
            item.Fk_ParametroCurriculoModulo = varFk_ParametroCurriculoModulo
            item.Fk_Avaliacao = varFk_Avaliacao
            item.Fk_Alinea = varFk_Alinea
            item.Fk_LinhaMatriculaNota = varFk_LinhaMatriculaNota
            item.Periodo = varPeriodo
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.Nota = varNota
            item.NotaDescricao = varNotaDescricao
            item.NotaPositiva = varNotaPositiva
            ' The constructor marked the record new. Clearing IsNew after filling the fields makes
            ' Save update the existing row instead of inserting one.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"
        Public Shared ReadOnly Property Pk_ProfessorSinteseAvaliacaoColumn() As TableSchema.TableColumn
            Get
                ' Returns the column by position, which relies on the order of the Add calls in
                ' GetTableSchema.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ParametroCurriculoModuloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AvaliacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AlineaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_LinhaMatriculaNotaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property PeriodoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 6 is the seventh column added, CreatedOn.
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property NotaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property NotaDescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property NotaPositivaColumn() As TableSchema.TableColumn
            Get
                ' Index 12 is the last of the 13 columns added. Inserting a column earlier in
                ' GetTableSchema would shift this accessor and every other accessor after it.
                Return Schema.Columns(12)
            End Get
        End Property
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names used by the property getters and setters. Each value
        ''' must equal the ColumnName set in GetTableSchema, including the PK_ and FK_ spelling,
        ''' even though the field names use Pk_ and Fk_.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance field or event, and this
            ''' field meets that rule.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_ProfessorSinteseAvaliacao As String = "PK_ProfessorSinteseAvaliacao"
            Public Shared Fk_ParametroCurriculoModulo As String = "FK_ParametroCurriculoModulo"
            Public Shared Fk_Avaliacao As String = "FK_Avaliacao"
            Public Shared Fk_Alinea As String = "FK_Alinea"
            Public Shared Fk_LinhaMatriculaNota As String = "FK_LinhaMatriculaNota"
            Public Shared Periodo As String = "Periodo"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared Nota As String = "Nota"
            Public Shared NotaDescricao As String = "NotaDescricao"
            Public Shared NotaPositiva As String = "NotaPositiva"
        End Structure

#End Region
    End Class

End Namespace
