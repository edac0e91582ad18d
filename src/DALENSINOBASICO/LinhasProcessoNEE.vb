' Maps rows of the dbo.E_LinhasProcessoNEE table, reached through the
' "SubSonicProviderEnsinoBasico" data provider, onto a SubSonic ActiveRecord object. Every
' constructor and the shared Schema property first make sure a single shared table schema exists.
' That schema is built once and also registered with the provider, and the column properties read
' and write values through the base class by the column-name strings in the Columns structure.
' Each nullable column is exposed as a non-null value with a fixed substitute plus a matching
' HasValue flag. The shared Insert and Update helpers fill a fresh instance and save it under the
' current user's name.
Imports System
Imports System.Data.Common
Imports System.Web
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Represents a record of the E_LinhasProcessoNEE table in the ENSINOBASICO database
    ''' </summary>
    <Serializable> _
    Public Class LinhasProcessoNEE
        Inherits ActiveRecord(Of LinhasProcessoNEE)


        ''' <summary>
        ''' Builds a blank record for insertion. The schema is loaded first so that SetDefaults has
        ''' column definitions to work from. MarkNew then flags the instance as new, so a later Save
        ''' inserts a row instead of updating one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults. When
        ''' useDatabaseDefaults is False, no defaults are applied at all. When it is True,
        ''' ForceDefaults is used instead, and the record is still marked new for insertion.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Thin wrapper over the base SetDefaults. Three of the four constructors call it, right
        ''' after the schema has been loaded.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value, normally an Integer for
        ''' Pk_LinhasProcessoNEE. Defaults are set before the load, so any column the load fills is
        ''' overwritten by stored data. MarkNew is not called here, which leaves the record's new or
        ''' loaded state to LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by matching one column against a value. columnName should be one of the
        ''' strings in the Columns structure so that it names a real column of this table.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor and the Schema getter go through this method. That guarantees the
        ''' shared schema exists before any column is read, written or queried.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Gives shared access to the table definition without needing an instance. If BaseSchema
        ''' is still Nothing, it builds the schema on first use. CreateQuery and all the ...Column
        ''' accessors depend on this.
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
        ''' The IsSchemaInitialized guard makes repeated calls cheap, because the column list is
        ''' only built the first time. Later calls return at once and reuse BaseSchema.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("E_LinhasProcessoNEE", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                ' The order of the Add calls below fixes each column's index. The ...Column
                ' properties near the end of the class read Schema.Columns(0) through Columns(9)
                ' by position, so reordering these blocks would make them return the wrong
                ' columns.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
                Dim colvarPkLinhasProcessoNEE As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The only primary key. It is AutoIncrement and not nullable, so the database
                ' assigns it on insert. The Update helper sets it explicitly to choose which row
                ' to overwrite.
                colvarPkLinhasProcessoNEE.ColumnName = "Pk_LinhasProcessoNEE"
                colvarPkLinhasProcessoNEE.DataType = DbType.Int32
                colvarPkLinhasProcessoNEE.MaxLength = 0
                colvarPkLinhasProcessoNEE.AutoIncrement = True
                colvarPkLinhasProcessoNEE.IsNullable = False
                colvarPkLinhasProcessoNEE.IsPrimaryKey = True
                colvarPkLinhasProcessoNEE.IsForeignKey = False
                colvarPkLinhasProcessoNEE.IsReadOnly = False
                schema.Columns.Add(colvarPkLinhasProcessoNEE)

                Dim colvarFkProcessoNEE As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Nullable integer column. IsForeignKey is False, so the schema declares no
                ' relationship here despite the column name, and the ForeignKey Properties region
                ' stays empty.
                colvarFkProcessoNEE.ColumnName = "Fk_ProcessoNEE"
                colvarFkProcessoNEE.DataType = DbType.Int32
                colvarFkProcessoNEE.MaxLength = 0
                colvarFkProcessoNEE.AutoIncrement = False
                colvarFkProcessoNEE.IsNullable = True
                colvarFkProcessoNEE.IsPrimaryKey = False
                colvarFkProcessoNEE.IsForeignKey = False
                colvarFkProcessoNEE.IsReadOnly = False
                schema.Columns.Add(colvarFkProcessoNEE)

                Dim colvarDataInico As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Nullable DateTime column. The DataInico property below hides a NULL here behind
                ' a fixed substitute date.
                colvarDataInico.ColumnName = "DataInico"
                colvarDataInico.DataType = DbType.DateTime
                colvarDataInico.MaxLength = 0
                colvarDataInico.AutoIncrement = False
                colvarDataInico.IsNullable = True
                colvarDataInico.IsPrimaryKey = False
                colvarDataInico.IsForeignKey = False
                colvarDataInico.IsReadOnly = False
                schema.Columns.Add(colvarDataInico)

                Dim colvarDataTermo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Same shape as DataInico: a nullable DateTime with the same substitute date in
                ' its property.
                colvarDataTermo.ColumnName = "DataTermo"
                colvarDataTermo.DataType = DbType.DateTime
                colvarDataTermo.MaxLength = 0
                colvarDataTermo.AutoIncrement = False
                colvarDataTermo.IsNullable = True
                colvarDataTermo.IsPrimaryKey = False
                colvarDataTermo.IsForeignKey = False
                colvarDataTermo.IsReadOnly = False
                schema.Columns.Add(colvarDataTermo)

                Dim colvarQualificacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Nullable integer. Its property reports 0 for NULL, so QualificacaoHasValue is
                ' the only way to tell the two apart.
                colvarQualificacao.ColumnName = "Qualificacao"
                colvarQualificacao.DataType = DbType.Int32
                colvarQualificacao.MaxLength = 0
                colvarQualificacao.AutoIncrement = False
                colvarQualificacao.IsNullable = True
                colvarQualificacao.IsPrimaryKey = False
                colvarQualificacao.IsForeignKey = False
                colvarQualificacao.IsReadOnly = False
                schema.Columns.Add(colvarQualificacao)

                Dim colvarAprovadoDirectorTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Nullable Boolean. The property reads NULL as False, which makes "not set" and
                ' "not approved" look the same unless AprovadoDirectorTurmaHasValue is checked.
                colvarAprovadoDirectorTurma.ColumnName = "AprovadoDirectorTurma"
                colvarAprovadoDirectorTurma.DataType = DbType.Boolean
                colvarAprovadoDirectorTurma.MaxLength = 0
                colvarAprovadoDirectorTurma.AutoIncrement = False
                colvarAprovadoDirectorTurma.IsNullable = True
                colvarAprovadoDirectorTurma.IsPrimaryKey = False
                colvarAprovadoDirectorTurma.IsForeignKey = False
                colvarAprovadoDirectorTurma.IsReadOnly = False
                schema.Columns.Add(colvarAprovadoDirectorTurma)

                Dim colvarAprovadoDocente As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Nullable Boolean with the same NULL-to-False mapping as AprovadoDirectorTurma.
                colvarAprovadoDocente.ColumnName = "AprovadoDocente"
                colvarAprovadoDocente.DataType = DbType.Boolean
                colvarAprovadoDocente.MaxLength = 0
                colvarAprovadoDocente.AutoIncrement = False
                colvarAprovadoDocente.IsNullable = True
                colvarAprovadoDocente.IsPrimaryKey = False
                colvarAprovadoDocente.IsForeignKey = False
                colvarAprovadoDocente.IsReadOnly = False
                schema.Columns.Add(colvarAprovadoDocente)

                Dim colvarFkFactor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Nullable integer with IsForeignKey False, so no related-record lookup is
                ' generated for it.
                colvarFkFactor.ColumnName = "Fk_Factor"
                colvarFkFactor.DataType = DbType.Int32
                colvarFkFactor.MaxLength = 0
                colvarFkFactor.AutoIncrement = False
                colvarFkFactor.IsNullable = True
                colvarFkFactor.IsPrimaryKey = False
                colvarFkFactor.IsForeignKey = False
                colvarFkFactor.IsReadOnly = False
                schema.Columns.Add(colvarFkFactor)

                Dim colvarQualificacaoDirectorTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Nullable integer. NULL reads back as 0 through its property.
                colvarQualificacaoDirectorTurma.ColumnName = "QualificacaoDirectorTurma"
                colvarQualificacaoDirectorTurma.DataType = DbType.Int32
                colvarQualificacaoDirectorTurma.MaxLength = 0
                colvarQualificacaoDirectorTurma.AutoIncrement = False
                colvarQualificacaoDirectorTurma.IsNullable = True
                colvarQualificacaoDirectorTurma.IsPrimaryKey = False
                colvarQualificacaoDirectorTurma.IsForeignKey = False
                colvarQualificacaoDirectorTurma.IsReadOnly = False
                schema.Columns.Add(colvarQualificacaoDirectorTurma)

                Dim colvarQualificacaoProfessor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Last column, at index 9, which matches QualificacaoProfessorColumn below.
                colvarQualificacaoProfessor.ColumnName = "QualificacaoProfessor"
                colvarQualificacaoProfessor.DataType = DbType.Int32
                colvarQualificacaoProfessor.MaxLength = 0
                colvarQualificacaoProfessor.AutoIncrement = False
                colvarQualificacaoProfessor.IsNullable = True
                colvarQualificacaoProfessor.IsPrimaryKey = False
                colvarQualificacaoProfessor.IsForeignKey = False
                colvarQualificacaoProfessor.IsReadOnly = False
                schema.Columns.Add(colvarQualificacaoProfessor)

                ' Once BaseSchema is assigned, the Schema getter stops rebuilding. The AddSchema
                ' call that follows registers the same table with the provider so that queries
                ' against it can be resolved by name.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("E_LinhasProcessoNEE", schema)
            End If
        End Sub

        ''' <summary>
        ''' Starts a SubSonic query over this table. It goes through Schema, so it works even if no
        ''' instance has been created yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#Region "props"

        ''' <summary>
        ''' The key column is not nullable, so it is read directly as Integer and has no HasValue
        ''' partner.
        ''' </summary>
        <XmlAttribute("Pk_LinhasProcessoNEE")> _
        Public Property Pk_LinhasProcessoNEE() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_LinhasProcessoNEE)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_LinhasProcessoNEE, value)
            End Set
        End Property

        <XmlAttribute("Fk_ProcessoNEE")> _
        Public Property Fk_ProcessoNEE() As Integer
            Get
                ' Reads the value as Integer? so that a database NULL does not throw, then maps it
                ' to 0. A stored NULL and a stored 0 therefore both read back as 0.
                Dim result = GetColumnValue(Of Integer?)(Columns.Fk_ProcessoNEE)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_ProcessoNEE, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion flag that is excluded from XML serialization. Setting it to False stores
        ''' Nothing, which becomes NULL. Setting it to True on a NULL column stores 0, matching what
        ''' the getter already reported. Setting True when a value is present leaves that value
        ''' unchanged. For example, if the column holds 7, setting True keeps 7.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ProcessoNEEHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_ProcessoNEE).HasValue
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.Fk_ProcessoNEE, Nothing)
                ElseIf value And Not GetColumnValue(Of Integer?)(Columns.Fk_ProcessoNEE).HasValue Then
                    SetColumnValue(Columns.Fk_ProcessoNEE, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DataInico")> _
        Public Property DataInico() As DateTime
            Get
                Dim result = GetColumnValue(Of DateTime?)(Columns.DataInico)
                ' A NULL date is reported as 1 January 1900 rather than DateTime.MinValue, so a
                ' genuine 1900-01-01 stored value is indistinguishable from NULL without
                ' DataInicoHasValue.
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataInico, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting this to True on a NULL column writes the same 1900-01-01 date that the DataInico
        ''' getter substitutes, so reading DataInico gives the same result before and after. Setting
        ''' it to False clears the column back to NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataInicoHasValue() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.DataInico).HasValue
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.DataInico, Nothing)
                ElseIf value And Not GetColumnValue(Of DateTime?)(Columns.DataInico).HasValue Then
                    SetColumnValue(Columns.DataInico, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("DataTermo")> _
        Public Property DataTermo() As DateTime
            Get
                Dim result = GetColumnValue(Of DateTime?)(Columns.DataTermo)
                ' Same substitution as DataInico: NULL is reported as 1900-01-01.
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataTermo, value)
            End Set
        End Property

        ''' <summary>
        ''' Mirrors DataInicoHasValue. False clears the column to NULL. True fills a NULL column
        ''' with 1900-01-01 and leaves an existing date untouched.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataTermoHasValue() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.DataTermo).HasValue
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.DataTermo, Nothing)
                ElseIf value And Not GetColumnValue(Of DateTime?)(Columns.DataTermo).HasValue Then
                    SetColumnValue(Columns.DataTermo, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("Qualificacao")> _
        Public Property Qualificacao() As Integer
            Get
                Dim result = GetColumnValue(Of Integer?)(Columns.Qualificacao)
                ' NULL maps to 0, so a stored 0 and a missing grade read the same.
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Qualificacao, value)
            End Set
        End Property

        ''' <summary>
        ''' True on a NULL column stores 0. False stores NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property QualificacaoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Qualificacao).HasValue
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.Qualificacao, Nothing)
                ElseIf value And Not GetColumnValue(Of Integer?)(Columns.Qualificacao).HasValue Then
                    SetColumnValue(Columns.Qualificacao, 0)
                End If
            End Set
        End Property

        <XmlAttribute("AprovadoDirectorTurma")> _
        Public Property AprovadoDirectorTurma() As Boolean
            Get
                Dim result = GetColumnValue(Of Boolean?)(Columns.AprovadoDirectorTurma)
                ' NULL maps to False.
                Return If(result.HasValue, result.Value, False)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.AprovadoDirectorTurma, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a NULL column stores an explicit False. This keeps the property reading
        ''' False but makes the column non-NULL when saved.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AprovadoDirectorTurmaHasValue() As Boolean
            Get
                Return GetColumnValue(Of Boolean?)(Columns.AprovadoDirectorTurma).HasValue
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.AprovadoDirectorTurma, Nothing)
                ElseIf value And Not GetColumnValue(Of Boolean?)(Columns.AprovadoDirectorTurma).HasValue Then
                    SetColumnValue(Columns.AprovadoDirectorTurma, False)
                End If
            End Set
        End Property

        <XmlAttribute("AprovadoDocente")> _
        Public Property AprovadoDocente() As Boolean
            Get
                Dim result = GetColumnValue(Of Boolean?)(Columns.AprovadoDocente)
                ' NULL maps to False, as with AprovadoDirectorTurma.
                Return If(result.HasValue, result.Value, False)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.AprovadoDocente, value)
            End Set
        End Property

        ''' <summary>
        ''' Same rules as AprovadoDirectorTurmaHasValue: True fills NULL with False, and False
        ''' clears the column to NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AprovadoDocenteHasValue() As Boolean
            Get
                Return GetColumnValue(Of Boolean?)(Columns.AprovadoDocente).HasValue
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.AprovadoDocente, Nothing)
                ElseIf value And Not GetColumnValue(Of Boolean?)(Columns.AprovadoDocente).HasValue Then
                    SetColumnValue(Columns.AprovadoDocente, False)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Factor")> _
        Public Property Fk_Factor() As Integer
            Get
                Dim result = GetColumnValue(Of Integer?)(Columns.Fk_Factor)
                ' NULL maps to 0.
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Factor, value)
            End Set
        End Property

        ''' <summary>
        ''' True on a NULL column stores 0. False stores NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_FactorHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_Factor).HasValue
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.Fk_Factor, Nothing)
                ElseIf value And Not GetColumnValue(Of Integer?)(Columns.Fk_Factor).HasValue Then
                    SetColumnValue(Columns.Fk_Factor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("QualificacaoDirectorTurma")> _
        Public Property QualificacaoDirectorTurma() As Integer
            Get
                Dim result = GetColumnValue(Of Integer?)(Columns.QualificacaoDirectorTurma)
                ' NULL maps to 0.
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.QualificacaoDirectorTurma, value)
            End Set
        End Property

        ''' <summary>
        ''' True on a NULL column stores 0. False stores NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property QualificacaoDirectorTurmaHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.QualificacaoDirectorTurma).HasValue
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.QualificacaoDirectorTurma, Nothing)
                ElseIf value And Not GetColumnValue(Of Integer?)(Columns.QualificacaoDirectorTurma).HasValue Then
                    SetColumnValue(Columns.QualificacaoDirectorTurma, 0)
                End If
            End Set
        End Property

        <XmlAttribute("QualificacaoProfessor")> _
        Public Property QualificacaoProfessor() As Integer
            Get
                Dim result = GetColumnValue(Of Integer?)(Columns.QualificacaoProfessor)
                ' NULL maps to 0.
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.QualificacaoProfessor, value)
            End Set
        End Property

        ''' <summary>
        ''' True on a NULL column stores 0. False stores NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property QualificacaoProfessorHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.QualificacaoProfessor).HasValue
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.QualificacaoProfessor, Nothing)
                ElseIf value And Not GetColumnValue(Of Integer?)(Columns.QualificacaoProfessor).HasValue Then
                    SetColumnValue(Columns.QualificacaoProfessor, 0)
                End If
            End Set
        End Property

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Shared Finders"

#End Region

#Region "Create/Update/Delete/Set/GetSet"


        ''' <summary>
        ''' Creates and saves a new row in a single call. Every non-key column is assigned through
        ''' its non-nullable property, so this helper can never store NULL. For example, a caller
        ''' passing 0 for varFk_Factor stores 0, not NULL. The key is left to the database, and the
        ''' Sub returns nothing, so the caller does not get the new key back.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_ProcessoNEE As Integer, ByVal varDataInico As DateTime, ByVal varDataTermo As DateTime, ByVal varQualificacao As Integer, ByVal varAprovadoDirectorTurma As Boolean, ByVal varAprovadoDocente As Boolean, ByVal varFk_Factor As Integer, ByVal varQualificacaoDirectorTurma As Integer, ByVal varQualificacaoProfessor As Integer)
            Dim newItem As New LinhasProcessoNEE()
            newItem.Fk_ProcessoNEE = varFk_ProcessoNEE
            newItem.DataInico = varDataInico
            newItem.DataTermo = varDataTermo
            newItem.Qualificacao = varQualificacao
            newItem.AprovadoDirectorTurma = varAprovadoDirectorTurma
            newItem.AprovadoDocente = varAprovadoDocente
            newItem.Fk_Factor = varFk_Factor
            newItem.QualificacaoDirectorTurma = varQualificacaoDirectorTurma
            newItem.QualificacaoProfessor = varQualificacaoProfessor
            ' Chooses the name passed to Save. Inside an ASP.NET request it uses the web request's
            ' user; outside a request, such as in a service or test, it falls back to the current
            ' thread's principal.
            If HttpContext.Current IsNot Nothing Then
                newItem.Save(HttpContext.Current.User.Identity.Name)
            Else
                newItem.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites an existing row without reading it first. A fresh instance is filled with the
        ''' given key and all nine column values, so every column is replaced. Any value not meant
        ''' to change must be passed in again, and none of these columns can be set to NULL this
        ''' way.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_LinhasProcessoNEE As Integer, ByVal varFk_ProcessoNEE As Integer, ByVal varDataInico As DateTime, ByVal varDataTermo As DateTime, ByVal varQualificacao As Integer, ByVal varAprovadoDirectorTurma As Boolean, ByVal varAprovadoDocente As Boolean, ByVal varFk_Factor As Integer, ByVal varQualificacaoDirectorTurma As Integer, ByVal varQualificacaoProfessor As Integer)
            Dim newItem As New LinhasProcessoNEE()
            newItem.Pk_LinhasProcessoNEE = varPk_LinhasProcessoNEE
            newItem.Fk_ProcessoNEE = varFk_ProcessoNEE
            newItem.DataInico = varDataInico
            newItem.DataTermo = varDataTermo
            newItem.Qualificacao = varQualificacao
            newItem.AprovadoDirectorTurma = varAprovadoDirectorTurma
            newItem.AprovadoDocente = varAprovadoDocente
            newItem.Fk_Factor = varFk_Factor
            newItem.QualificacaoDirectorTurma = varQualificacaoDirectorTurma
            newItem.QualificacaoProfessor = varQualificacaoProfessor
            ' Clears the new flag set by the constructor, so Save issues an update of the row
            ' whose key is varPk_LinhasProcessoNEE. Without this line, Save would try to insert a
            ' new row instead.
            newItem.IsNew = False
            If HttpContext.Current IsNot Nothing Then
                newItem.Save(HttpContext.Current.User.Identity.Name)
            Else
                newItem.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub



#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' The column accessors read the schema by position. Each index must match the order of the
        ''' Add calls in GetTableSchema: 0 is the key, 2 is DataInico and 9 is
        ''' QualificacaoProfessor.
        ''' </summary>
        Public Shared ReadOnly Property Pk_LinhasProcessoNEEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        ''' <summary>
        ''' Index 1 is Fk_ProcessoNEE, the second column added.
        ''' </summary>
        Public Shared ReadOnly Property Fk_ProcessoNEEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        ''' <summary>
        ''' Index 2 is DataInico, the third column added.
        ''' </summary>
        Public Shared ReadOnly Property DataInicoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        ''' <summary>
        ''' Index 3 is DataTermo.
        ''' </summary>
        Public Shared ReadOnly Property DataTermoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        ''' <summary>
        ''' Index 4 is Qualificacao.
        ''' </summary>
        Public Shared ReadOnly Property QualificacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        ''' <summary>
        ''' Index 5 is AprovadoDirectorTurma.
        ''' </summary>
        Public Shared ReadOnly Property AprovadoDirectorTurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        ''' <summary>
        ''' Index 6 is AprovadoDocente.
        ''' </summary>
        Public Shared ReadOnly Property AprovadoDocenteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        ''' <summary>
        ''' Index 7 is Fk_Factor.
        ''' </summary>
        Public Shared ReadOnly Property Fk_FactorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        ''' <summary>
        ''' Index 8 is QualificacaoDirectorTurma.
        ''' </summary>
        Public Shared ReadOnly Property QualificacaoDirectorTurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        ''' <summary>
        ''' Index 9 is QualificacaoProfessor, the last column added.
        ''' </summary>
        Public Shared ReadOnly Property QualificacaoProfessorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the column names used as keys by every GetColumnValue and SetColumnValue call in
        ''' this class. Each string must equal the ColumnName given in GetTableSchema, or the
        ''' property will not find its column.
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            Public Shared Pk_LinhasProcessoNEE As String = "Pk_LinhasProcessoNEE"
            Public Shared Fk_ProcessoNEE As String = "Fk_ProcessoNEE"
            Public Shared DataInico As String = "DataInico"
            Public Shared DataTermo As String = "DataTermo"
            Public Shared Qualificacao As String = "Qualificacao"
            Public Shared AprovadoDirectorTurma As String = "AprovadoDirectorTurma"
            Public Shared AprovadoDocente As String = "AprovadoDocente"
            Public Shared Fk_Factor As String = "Fk_Factor"
            Public Shared QualificacaoDirectorTurma As String = "QualificacaoDirectorTurma"
            Public Shared QualificacaoProfessor As String = "QualificacaoProfessor"
        End Structure
#End Region

    End Class
End Namespace
