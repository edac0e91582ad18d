' Maps rows of the dbo table D_HabilitacoesCEFTipo4eCFC, reached through the
' SubSonicProviderIdentificacao provider, onto a SubSonic ActiveRecord with one instance per row.
' Every constructor first runs SetSQLProps, which builds the 29-column schema once and registers
' it with the provider. The typed properties then read and write row values through the name
' strings held in the nested Columns structure. Empty numeric, Boolean and date columns read back
' as 0, False or 1 January 1900, and companion HasValue properties tell a real value from that
' substitute. The shared Insert and Update methods fill a fresh instance from their arguments and
' save it under the current user's name.
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.DataService
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the D_HabilitacoesCEFTipo4eCFC table.
    ''' </summary>
    <Serializable()> _
    Public Class HabilitacoesCEFTipo4eCFC
        Inherits ActiveRecord(Of HabilitacoesCEFTipo4eCFC)

        ''' <summary>
        ''' Creates an unsaved row in three steps: build the schema, apply the base-class defaults,
        ''' then mark the instance new. MarkNew comes last, so the next Save inserts a row rather
        ''' than updating one; Update below has to undo this flag to get an update instead.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
        ''' <summary>
        ''' Variant of the parameterless constructor that skips SetDefaults. When
        ''' useDatabaseDefaults is True, the base-class ForceDefaults is applied instead; when it is
        ''' False, no defaults are applied at all. Either way the instance ends up marked new.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Private wrapper that gives the constructors one shared call to the base-class
        ''' SetDefaults; the Boolean constructor does not go through it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its key value, the PK_HabilitacoesCEFTipo4eCFC column, which is
        ''' the only column the schema flags as primary key. Defaults are set before LoadByKey runs,
        ''' and unlike the new-row constructors this one does not call MarkNew.
        ''' </summary>
        Public Sub New(keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub


        ''' <summary>
        ''' Loads a row by matching one column. columnName should be a string from the Columns
        ''' structure, such as Columns.Fk_Aluno, whose value is "FK_Aluno" and not the property
        ''' name.
        ''' </summary>
        Public Sub New(columnName As String, columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point used by every constructor and by the Schema property. It only
        ''' delegates to GetTableSchema, which does nothing once the schema is initialized, so
        ''' calling it again costs only a flag check.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema lazily on first access. This lets shared members such as CreateQuery
        ''' and the typed ...Column properties work even before any instance has been constructed.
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
        ''' Builds the column metadata once, guarded by the base-class IsSchemaInitialized flag.
        ''' Column order matters: the typed ...Column properties further down fetch columns by
        ''' position, from 0 for the key to 28 for CertificadoDiplomaDL54. Inserting, removing or
        ''' reordering a block here shifts every later position, so those properties must be changed
        ''' to match.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As New TableSchema.Table("D_HabilitacoesCEFTipo4eCFC", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                ' Starts an empty collection that the blocks below fill in order. Each Add
                ' appends, so a column's position equals the number of blocks that come before it.
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns

                Dim colvarPk_HabilitacoesCEFTipo4eCFC As New TableSchema.TableColumn(schemaTable)
                ' The key column name carries an upper-case "PK_" prefix;
                ' Columns.Pk_HabilitacoesCEFTipo4eCFC holds this exact string.
                colvarPk_HabilitacoesCEFTipo4eCFC.ColumnName = "PK_HabilitacoesCEFTipo4eCFC"
                colvarPk_HabilitacoesCEFTipo4eCFC.DataType = DbType.Int32
                colvarPk_HabilitacoesCEFTipo4eCFC.MaxLength = 0
                ' The database generates the key on insert, which is why Insert never sets
                ' Pk_HabilitacoesCEFTipo4eCFC while Update must.
                colvarPk_HabilitacoesCEFTipo4eCFC.AutoIncrement = True
                ' This is the only column in the schema declared non-nullable; every other column
                ' allows null.
                colvarPk_HabilitacoesCEFTipo4eCFC.IsNullable = False
                colvarPk_HabilitacoesCEFTipo4eCFC.IsPrimaryKey = True
                colvarPk_HabilitacoesCEFTipo4eCFC.IsForeignKey = False
                colvarPk_HabilitacoesCEFTipo4eCFC.IsReadOnly = False
                ' Added first, so this is Schema.Columns(0), the column returned by
                ' Pk_HabilitacoesCEFTipo4eCFCColumn.
                schemaTable.Columns.Add(colvarPk_HabilitacoesCEFTipo4eCFC)

                Dim colvarFk_Aluno As New TableSchema.TableColumn(schemaTable)
                ' Column names here must match the strings in the Columns structure exactly as
                ' written. This one is "FK_Aluno" with upper-case FK, while the property is named
                ' Fk_Aluno.
                colvarFk_Aluno.ColumnName = "FK_Aluno"
                colvarFk_Aluno.DataType = DbType.Int32
                colvarFk_Aluno.MaxLength = 0
                colvarFk_Aluno.AutoIncrement = False
                ' Nullable, so the Fk_Aluno property can meet a database null. When it does,
                ' Fk_Aluno reads 0 and Fk_AlunoHasValue reads False.
                colvarFk_Aluno.IsNullable = True
                colvarFk_Aluno.IsPrimaryKey = False
                ' Not flagged as a foreign key, so this schema declares no relation from FK_Aluno
                ' to any other table.
                colvarFk_Aluno.IsForeignKey = False
                colvarFk_Aluno.IsReadOnly = False
                ' Position 1, returned by Fk_AlunoColumn.
                schemaTable.Columns.Add(colvarFk_Aluno)

                Dim colvarFk_NivelEnsino As New TableSchema.TableColumn(schemaTable)
                colvarFk_NivelEnsino.ColumnName = "FK_NivelEnsino"
                colvarFk_NivelEnsino.DataType = DbType.Int32
                colvarFk_NivelEnsino.MaxLength = 0
                colvarFk_NivelEnsino.AutoIncrement = False
                ' Nullable Int32 with no declared relation, the same shape as FK_Aluno; a null
                ' value reads as 0 through Fk_NivelEnsino.
                colvarFk_NivelEnsino.IsNullable = True
                colvarFk_NivelEnsino.IsPrimaryKey = False
                colvarFk_NivelEnsino.IsForeignKey = False
                colvarFk_NivelEnsino.IsReadOnly = False
                ' Position 2, returned by Fk_NivelEnsinoColumn.
                schemaTable.Columns.Add(colvarFk_NivelEnsino)

                Dim colvarFk_Curso As New TableSchema.TableColumn(schemaTable)
                colvarFk_Curso.ColumnName = "FK_Curso"
                colvarFk_Curso.DataType = DbType.Int32
                colvarFk_Curso.MaxLength = 0
                colvarFk_Curso.AutoIncrement = False
                ' Nullable Int32 kept separately from the text column Curso, which is added next;
                ' the two are read and written independently.
                colvarFk_Curso.IsNullable = True
                colvarFk_Curso.IsPrimaryKey = False
                colvarFk_Curso.IsForeignKey = False
                colvarFk_Curso.IsReadOnly = False
                ' Position 3, returned by Fk_CursoColumn.
                schemaTable.Columns.Add(colvarFk_Curso)

                Dim colvarCurso As New TableSchema.TableColumn(schemaTable)
                colvarCurso.ColumnName = "Curso"
                ' DbType.AnsiString stores non-Unicode text. The MaxLength of 255 is the declared
                ' size; the Curso setter does not trim longer values.
                colvarCurso.DataType = DbType.AnsiString
                colvarCurso.MaxLength = 255
                colvarCurso.AutoIncrement = False
                colvarCurso.IsNullable = True
                colvarCurso.IsPrimaryKey = False
                colvarCurso.IsForeignKey = False
                colvarCurso.IsReadOnly = False
                ' Position 4, returned by CursoColumn.
                schemaTable.Columns.Add(colvarCurso)

                Dim colvarRegistoManual As New TableSchema.TableColumn(schemaTable)
                colvarRegistoManual.ColumnName = "RegistoManual"
                ' A nullable Boolean has three states: True, False and null. The RegistoManual
                ' property folds null into False.
                colvarRegistoManual.DataType = DbType.Boolean
                colvarRegistoManual.MaxLength = 0
                colvarRegistoManual.AutoIncrement = False
                colvarRegistoManual.IsNullable = True
                colvarRegistoManual.IsPrimaryKey = False
                colvarRegistoManual.IsForeignKey = False
                colvarRegistoManual.IsReadOnly = False
                ' Position 5, returned by RegistoManualColumn.
                schemaTable.Columns.Add(colvarRegistoManual)

                Dim colvarEct As New TableSchema.TableColumn(schemaTable)
                ' The database name is upper-case "ECT", while the property and the Columns field
                ' are named Ect; Columns.Ect holds "ECT" to match.
                colvarEct.ColumnName = "ECT"
                colvarEct.DataType = DbType.Double
                ' MaxLength 0 is used for every fixed-size type in this schema (Int32, Boolean,
                ' Double and DateTime); only the AnsiString columns carry a length.
                colvarEct.MaxLength = 0
                colvarEct.AutoIncrement = False
                colvarEct.IsNullable = True
                colvarEct.IsPrimaryKey = False
                colvarEct.IsForeignKey = False
                colvarEct.IsReadOnly = False
                ' Position 6, returned by EctColumn.
                schemaTable.Columns.Add(colvarEct)

                Dim colvarPaf As New TableSchema.TableColumn(schemaTable)
                ' This name is also upper-case in the database, "PAF", against Paf in code.
                colvarPaf.ColumnName = "PAF"
                colvarPaf.DataType = DbType.Double
                colvarPaf.MaxLength = 0
                colvarPaf.AutoIncrement = False
                colvarPaf.IsNullable = True
                colvarPaf.IsPrimaryKey = False
                colvarPaf.IsForeignKey = False
                colvarPaf.IsReadOnly = False
                ' Position 7, returned by PafColumn.
                schemaTable.Columns.Add(colvarPaf)

                Dim colvarDataConclusao As New TableSchema.TableColumn(schemaTable)
                colvarDataConclusao.ColumnName = "DataConclusao"
                ' Nullable DateTime. When it is null, the DataConclusao property returns 1 January
                ' 1900.
                colvarDataConclusao.DataType = DbType.DateTime
                colvarDataConclusao.MaxLength = 0
                colvarDataConclusao.AutoIncrement = False
                colvarDataConclusao.IsNullable = True
                colvarDataConclusao.IsPrimaryKey = False
                colvarDataConclusao.IsForeignKey = False
                colvarDataConclusao.IsReadOnly = False
                ' Position 8, returned by DataConclusaoColumn.
                schemaTable.Columns.Add(colvarDataConclusao)

                Dim colvarDataDiploma As New TableSchema.TableColumn(schemaTable)
                colvarDataDiploma.ColumnName = "DataDiploma"
                ' Nullable DateTime with the same 1 January 1900 substitute as DataConclusao when
                ' read through DataDiploma.
                colvarDataDiploma.DataType = DbType.DateTime
                colvarDataDiploma.MaxLength = 0
                colvarDataDiploma.AutoIncrement = False
                colvarDataDiploma.IsNullable = True
                colvarDataDiploma.IsPrimaryKey = False
                colvarDataDiploma.IsForeignKey = False
                colvarDataDiploma.IsReadOnly = False
                ' Position 9, returned by DataDiplomaColumn.
                schemaTable.Columns.Add(colvarDataDiploma)

                Dim colvarMediaSociocultural As New TableSchema.TableColumn(schemaTable)
                colvarMediaSociocultural.ColumnName = "MediaSociocultural"
                ' The three Media columns share this shape: a nullable Double that reads back as 0
                ' when null.
                colvarMediaSociocultural.DataType = DbType.Double
                colvarMediaSociocultural.MaxLength = 0
                colvarMediaSociocultural.AutoIncrement = False
                colvarMediaSociocultural.IsNullable = True
                colvarMediaSociocultural.IsPrimaryKey = False
                colvarMediaSociocultural.IsForeignKey = False
                colvarMediaSociocultural.IsReadOnly = False
                ' Position 10, returned by MediaSocioculturalColumn.
                schemaTable.Columns.Add(colvarMediaSociocultural)

                Dim colvarMediaCientifica As New TableSchema.TableColumn(schemaTable)
                colvarMediaCientifica.ColumnName = "MediaCientifica"
                colvarMediaCientifica.DataType = DbType.Double
                colvarMediaCientifica.MaxLength = 0
                colvarMediaCientifica.AutoIncrement = False
                colvarMediaCientifica.IsNullable = True
                colvarMediaCientifica.IsPrimaryKey = False
                colvarMediaCientifica.IsForeignKey = False
                colvarMediaCientifica.IsReadOnly = False
                ' Position 11, returned by MediaCientificaColumn.
                schemaTable.Columns.Add(colvarMediaCientifica)

                Dim colvarMediaTecnologica As New TableSchema.TableColumn(schemaTable)
                colvarMediaTecnologica.ColumnName = "MediaTecnologica"
                colvarMediaTecnologica.DataType = DbType.Double
                colvarMediaTecnologica.MaxLength = 0
                colvarMediaTecnologica.AutoIncrement = False
                colvarMediaTecnologica.IsNullable = True
                colvarMediaTecnologica.IsPrimaryKey = False
                colvarMediaTecnologica.IsForeignKey = False
                colvarMediaTecnologica.IsReadOnly = False
                ' Position 12, returned by MediaTecnologicaColumn.
                schemaTable.Columns.Add(colvarMediaTecnologica)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                ' The audit-named columns are ordinary writable columns here: none is read-only,
                ' so Insert and Update set them from their arguments like any other column.
                colvarCreatedOn.IsReadOnly = False
                ' Position 13, returned by CreatedOnColumn.
                schemaTable.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                ' CreatedBy and ModifiedBy are declared with 50 characters, fewer than the 255
                ' used by the other capped text columns.
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                ' Position 14, returned by CreatedByColumn.
                schemaTable.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                ' Position 15, returned by ModifiedOnColumn.
                schemaTable.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                ' Position 16, returned by ModifiedByColumn.
                schemaTable.Columns.Add(colvarModifiedBy)

                Dim colvarLivro As New TableSchema.TableColumn(schemaTable)
                colvarLivro.ColumnName = "Livro"
                colvarLivro.DataType = DbType.AnsiString
                colvarLivro.MaxLength = 255
                colvarLivro.AutoIncrement = False
                colvarLivro.IsNullable = True
                colvarLivro.IsPrimaryKey = False
                colvarLivro.IsForeignKey = False
                colvarLivro.IsReadOnly = False
                ' Position 17, returned by LivroColumn.
                schemaTable.Columns.Add(colvarLivro)

                Dim colvarFolha As New TableSchema.TableColumn(schemaTable)
                colvarFolha.ColumnName = "Folha"
                colvarFolha.DataType = DbType.AnsiString
                colvarFolha.MaxLength = 255
                colvarFolha.AutoIncrement = False
                colvarFolha.IsNullable = True
                colvarFolha.IsPrimaryKey = False
                colvarFolha.IsForeignKey = False
                colvarFolha.IsReadOnly = False
                ' Position 18, returned by FolhaColumn.
                schemaTable.Columns.Add(colvarFolha)

                Dim colvarNumeroDocumentoDiploma As New TableSchema.TableColumn(schemaTable)
                colvarNumeroDocumentoDiploma.ColumnName = "NumeroDocumentoDiploma"
                colvarNumeroDocumentoDiploma.DataType = DbType.AnsiString
                colvarNumeroDocumentoDiploma.MaxLength = 255
                colvarNumeroDocumentoDiploma.AutoIncrement = False
                colvarNumeroDocumentoDiploma.IsNullable = True
                colvarNumeroDocumentoDiploma.IsPrimaryKey = False
                colvarNumeroDocumentoDiploma.IsForeignKey = False
                colvarNumeroDocumentoDiploma.IsReadOnly = False
                ' Position 19, returned by NumeroDocumentoDiplomaColumn.
                schemaTable.Columns.Add(colvarNumeroDocumentoDiploma)

                Dim colvarCodigoDocumentoDiploma As New TableSchema.TableColumn(schemaTable)
                colvarCodigoDocumentoDiploma.ColumnName = "CodigoDocumentoDiploma"
                colvarCodigoDocumentoDiploma.DataType = DbType.AnsiString
                colvarCodigoDocumentoDiploma.MaxLength = 255
                colvarCodigoDocumentoDiploma.AutoIncrement = False
                colvarCodigoDocumentoDiploma.IsNullable = True
                colvarCodigoDocumentoDiploma.IsPrimaryKey = False
                colvarCodigoDocumentoDiploma.IsForeignKey = False
                colvarCodigoDocumentoDiploma.IsReadOnly = False
                ' Position 20, returned by CodigoDocumentoDiplomaColumn.
                schemaTable.Columns.Add(colvarCodigoDocumentoDiploma)

                Dim colvarPasseJovemDiploma As New TableSchema.TableColumn(schemaTable)
                colvarPasseJovemDiploma.ColumnName = "PasseJovemDiploma"
                colvarPasseJovemDiploma.DataType = DbType.AnsiString
                ' Declared with 4000 characters, larger than the 255 of the diploma number and
                ' code columns just before it.
                colvarPasseJovemDiploma.MaxLength = 4000
                colvarPasseJovemDiploma.AutoIncrement = False
                colvarPasseJovemDiploma.IsNullable = True
                colvarPasseJovemDiploma.IsPrimaryKey = False
                colvarPasseJovemDiploma.IsForeignKey = False
                colvarPasseJovemDiploma.IsReadOnly = False
                ' Position 21, returned by PasseJovemDiplomaColumn.
                schemaTable.Columns.Add(colvarPasseJovemDiploma)

                Dim colvarNumeroDocumentoCertificado As New TableSchema.TableColumn(schemaTable)
                colvarNumeroDocumentoCertificado.ColumnName = "NumeroDocumentoCertificado"
                colvarNumeroDocumentoCertificado.DataType = DbType.AnsiString
                colvarNumeroDocumentoCertificado.MaxLength = 255
                colvarNumeroDocumentoCertificado.AutoIncrement = False
                colvarNumeroDocumentoCertificado.IsNullable = True
                colvarNumeroDocumentoCertificado.IsPrimaryKey = False
                colvarNumeroDocumentoCertificado.IsForeignKey = False
                colvarNumeroDocumentoCertificado.IsReadOnly = False
                ' Position 22, returned by NumeroDocumentoCertificadoColumn.
                schemaTable.Columns.Add(colvarNumeroDocumentoCertificado)

                Dim colvarCodigoDocumentoCertificado As New TableSchema.TableColumn(schemaTable)
                colvarCodigoDocumentoCertificado.ColumnName = "CodigoDocumentoCertificado"
                colvarCodigoDocumentoCertificado.DataType = DbType.AnsiString
                colvarCodigoDocumentoCertificado.MaxLength = 255
                colvarCodigoDocumentoCertificado.AutoIncrement = False
                colvarCodigoDocumentoCertificado.IsNullable = True
                colvarCodigoDocumentoCertificado.IsPrimaryKey = False
                colvarCodigoDocumentoCertificado.IsForeignKey = False
                colvarCodigoDocumentoCertificado.IsReadOnly = False
                ' Position 23, returned by CodigoDocumentoCertificadoColumn.
                schemaTable.Columns.Add(colvarCodigoDocumentoCertificado)

                Dim colvarPasseJovemCertificado As New TableSchema.TableColumn(schemaTable)
                colvarPasseJovemCertificado.ColumnName = "PasseJovemCertificado"
                colvarPasseJovemCertificado.DataType = DbType.AnsiString
                ' Mirrors PasseJovemDiploma with a 4000-character size, here for the certificate.
                colvarPasseJovemCertificado.MaxLength = 4000
                colvarPasseJovemCertificado.AutoIncrement = False
                colvarPasseJovemCertificado.IsNullable = True
                colvarPasseJovemCertificado.IsPrimaryKey = False
                colvarPasseJovemCertificado.IsForeignKey = False
                colvarPasseJovemCertificado.IsReadOnly = False
                ' Position 24, returned by PasseJovemCertificadoColumn.
                schemaTable.Columns.Add(colvarPasseJovemCertificado)

                Dim colvarAreaExperienciasDesenvolvidasPIT As New TableSchema.TableColumn(schemaTable)
                colvarAreaExperienciasDesenvolvidasPIT.ColumnName = "AreaExperienciasDesenvolvidasPIT"
                colvarAreaExperienciasDesenvolvidasPIT.DataType = DbType.AnsiString
                ' A length of -1 rather than a positive size marks this as the one text column
                ' with no fixed cap, the usual metadata convention for a max-length column.
                colvarAreaExperienciasDesenvolvidasPIT.MaxLength = -1
                colvarAreaExperienciasDesenvolvidasPIT.AutoIncrement = False
                colvarAreaExperienciasDesenvolvidasPIT.IsNullable = True
                colvarAreaExperienciasDesenvolvidasPIT.IsPrimaryKey = False
                colvarAreaExperienciasDesenvolvidasPIT.IsForeignKey = False
                colvarAreaExperienciasDesenvolvidasPIT.IsReadOnly = False
                ' Position 25, returned by AreaExperienciasDesenvolvidasPITColumn.
                schemaTable.Columns.Add(colvarAreaExperienciasDesenvolvidasPIT)

                Dim colvarLinkCertificado As New TableSchema.TableColumn(schemaTable)
                colvarLinkCertificado.ColumnName = "LinkCertificado"
                colvarLinkCertificado.DataType = DbType.AnsiString
                ' The two Link columns are declared with 4000 characters each.
                colvarLinkCertificado.MaxLength = 4000
                colvarLinkCertificado.AutoIncrement = False
                colvarLinkCertificado.IsNullable = True
                colvarLinkCertificado.IsPrimaryKey = False
                colvarLinkCertificado.IsForeignKey = False
                colvarLinkCertificado.IsReadOnly = False
                ' Position 26, returned by LinkCertificadoColumn.
                schemaTable.Columns.Add(colvarLinkCertificado)

                Dim colvarLinkDiploma As New TableSchema.TableColumn(schemaTable)
                colvarLinkDiploma.ColumnName = "LinkDiploma"
                colvarLinkDiploma.DataType = DbType.AnsiString
                colvarLinkDiploma.MaxLength = 4000
                colvarLinkDiploma.AutoIncrement = False
                colvarLinkDiploma.IsNullable = True
                colvarLinkDiploma.IsPrimaryKey = False
                colvarLinkDiploma.IsForeignKey = False
                colvarLinkDiploma.IsReadOnly = False
                ' Position 27, returned by LinkDiplomaColumn.
                schemaTable.Columns.Add(colvarLinkDiploma)

                Dim colvarCertificadoDiplomaDL54 As New TableSchema.TableColumn(schemaTable)
                colvarCertificadoDiplomaDL54.ColumnName = "CertificadoDiplomaDL54"
                ' The second Boolean column; like RegistoManual, it reads as False when null.
                colvarCertificadoDiplomaDL54.DataType = DbType.Boolean
                colvarCertificadoDiplomaDL54.MaxLength = 0
                colvarCertificadoDiplomaDL54.AutoIncrement = False
                colvarCertificadoDiplomaDL54.IsNullable = True
                colvarCertificadoDiplomaDL54.IsPrimaryKey = False
                colvarCertificadoDiplomaDL54.IsForeignKey = False
                colvarCertificadoDiplomaDL54.IsReadOnly = False
                ' Last column, at position 28, returned by CertificadoDiplomaDL54Column. A column
                ' appended after it would become position 29 and would need its own typed
                ' property.
                schemaTable.Columns.Add(colvarCertificadoDiplomaDL54)

                ' From here on Schema returns this table object, because its Nothing check no
                ' longer triggers SetSQLProps.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_HabilitacoesCEFTipo4eCFC", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Starts a SubSonic Query over this table. Reading Schema builds the schema first if no
        ''' instance has done so yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

        ''' <summary>
        ''' Sets and retrieves the Pk_HabilitacoesCEFTipo4eCFC ID.
        ''' </summary>
        <XmlAttribute("Pk_HabilitacoesCEFTipo4eCFC")> _
        Public Property Pk_HabilitacoesCEFTipo4eCFC() As Integer
            Get
                ' The key is non-nullable, so it is read directly as Integer, without the null
                ' handling the other numeric properties need.
                Return GetColumnValue(Of Integer)(Columns.Pk_HabilitacoesCEFTipo4eCFC)
            End Get
            Set(ByVal value As Integer)
                ' Update sets this before saving so that the row to change is identified; Insert
                ' leaves it for the database to assign.
                SetColumnValue(Columns.Pk_HabilitacoesCEFTipo4eCFC, value)
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the Fk_Aluno ID.
        ''' </summary>
        <XmlAttribute("Fk_Aluno")> _
        Public Property Fk_Aluno() As Integer
            Get
                ' The column is read as Integer? so that a database null is visible. Return
                ' (Nothing) in an Integer property yields 0, so a null and a stored 0 both read as
                ' 0; use Fk_AlunoHasValue to tell them apart.
                Dim _result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
                If _result Is Nothing Then
                    Return (Nothing)
                End If
                Return _result
            End Get
            Set(ByVal value As Integer)
                ' Always stores a number, because the parameter is a plain Integer. Only
                ' Fk_AlunoHasValue = False can put null into this column.
                SetColumnValue(Columns.Fk_Aluno, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of XML serialization, so serialized output carries only
        ''' the Fk_Aluno value, and a null column is written as 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_AlunoHasValue() As Boolean
            Get
                ' True exactly when the underlying column is non-null, whether or not the value is
                ' 0.
                If GetColumnValue(Of Integer?)(Columns.Fk_Aluno) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first, so setting True on a column that already holds
                ' a value leaves that value unchanged.
                Dim _hasVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
                If Not value Then
                    ' False clears the column to a database null.
                    SetColumnValue(Columns.Fk_Aluno, Nothing)
                ElseIf value And _hasVal Is Nothing Then
                    ' True on a null column stores 0, so the flag turns True while the property
                    ' still reads 0. For example: null, then Fk_AlunoHasValue = True, gives a
                    ' column of 0, HasValue True and Fk_Aluno 0; setting True again keeps 0.
                    SetColumnValue(Columns.Fk_Aluno, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the Fk_NivelEnsino ID.
        ''' </summary>
        <XmlAttribute("Fk_NivelEnsino")> _
        Public Property Fk_NivelEnsino() As Integer
            Get
                ' Same null-to-0 substitution as Fk_Aluno: a null FK_NivelEnsino reads as 0.
                Dim _result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino)
                If _result Is Nothing Then
                    Return (Nothing)
                End If
                Return _result
            End Get
            Set(ByVal value As Integer)
                ' Writes the given Integer; passing 0 stores 0, not null.
                SetColumnValue(Columns.Fk_NivelEnsino, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for FK_NivelEnsino, likewise left out of XML output.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_NivelEnsinoHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _hasVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_NivelEnsino)
                If Not value Then
                    ' Writes null; setting the flag to True later writes 0, but only if the column
                    ' is still null at that point.
                    SetColumnValue(Columns.Fk_NivelEnsino, Nothing)
                ElseIf value And _hasVal Is Nothing Then
                    SetColumnValue(Columns.Fk_NivelEnsino, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the Fk_Curso ID.
        ''' </summary>
        <XmlAttribute("Fk_Curso")> _
        Public Property Fk_Curso() As Integer
            Get
                ' A null FK_Curso reads as 0, the same as a stored 0.
                Dim _result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Curso)
                If _result Is Nothing Then
                    Return (Nothing)
                End If
                Return _result
            End Get
            Set(ByVal value As Integer)
                ' Writes the given Integer unchanged; there is no range check.
                SetColumnValue(Columns.Fk_Curso, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for FK_Curso, excluded from XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_CursoHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Curso) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _hasVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Curso)
                If Not value Then
                    SetColumnValue(Columns.Fk_Curso, Nothing)
                ElseIf value And _hasVal Is Nothing Then
                    ' Fills a null FK_Curso with 0 and leaves any existing value alone.
                    SetColumnValue(Columns.Fk_Curso, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the Curso ID.
        ''' </summary>
        <XmlAttribute("Curso")> _
        Public Property Curso() As String
            Get
                ' Text columns apply no substitute value and have no HasValue companion; the
                ' result is whatever GetColumnValue returns for the column.
                Return GetColumnValue(Of String)(Columns.Curso)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Curso, value)
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the RegistoManual ID.
        ''' </summary>
        <XmlAttribute("RegistoManual")> _
        Public Property RegistoManual() As Boolean
            Get
                ' A null RegistoManual reads as False, so False and null look the same here;
                ' RegistoManualHasValue separates them.
                Dim _result As Boolean? = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
                If _result Is Nothing Then
                    Return False
                End If
                Return _result
            End Get
            Set(ByVal value As Boolean)
                ' Stores True or False; null cannot be written through this setter.
                SetColumnValue(Columns.RegistoManual, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for RegistoManual, excluded from XML, so a null serializes as False.
        ''' </summary>
        <XmlIgnore()> _
        Public Property RegistoManualHasValue() As Boolean
            Get
                If GetColumnValue(Of Boolean?)(Columns.RegistoManual) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _hasVal As Boolean? = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
                If Not value Then
                    SetColumnValue(Columns.RegistoManual, Nothing)
                ElseIf value And _hasVal Is Nothing Then
                    ' True on a null column writes False. Afterwards RegistoManual still reads
                    ' False, but RegistoManualHasValue reads True.
                    SetColumnValue(Columns.RegistoManual, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the Ect ID.
        ''' </summary>
        <XmlAttribute("Ect")> _
        Public Property Ect() As Double
            Get
                ' In a Double property Return (Nothing) gives 0.0, so a null ECT and a stored 0.0
                ' read the same.
                Dim _result As Double? = GetColumnValue(Of Double?)(Columns.Ect)
                If _result Is Nothing Then
                    Return (Nothing)
                End If
                Return _result
            End Get
            Set(ByVal value As Double)
                ' Stores the given Double as-is; a null can only come from EctHasValue = False.
                SetColumnValue(Columns.Ect, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for ECT, excluded from XML output.
        ''' </summary>
        <XmlIgnore()> _
        Public Property EctHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Ect) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _hasVal As Double? = GetColumnValue(Of Double?)(Columns.Ect)
                If Not value Then
                    SetColumnValue(Columns.Ect, Nothing)
                ElseIf value And _hasVal Is Nothing Then
                    ' Fills a null ECT with zero; an existing value is kept.
                    SetColumnValue(Columns.Ect, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the Paf ID.
        ''' </summary>
        <XmlAttribute("Paf")> _
        Public Property Paf() As Double
            Get
                ' A null PAF reads as 0.0, indistinguishable here from a stored zero.
                Dim _result As Double? = GetColumnValue(Of Double?)(Columns.Paf)
                If _result Is Nothing Then
                    Return (Nothing)
                End If
                Return _result
            End Get
            Set(ByVal value As Double)
                ' Stores the given Double unchanged.
                SetColumnValue(Columns.Paf, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for PAF, excluded from XML output.
        ''' </summary>
        <XmlIgnore()> _
        Public Property PafHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Paf) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _hasVal As Double? = GetColumnValue(Of Double?)(Columns.Paf)
                If Not value Then
                    SetColumnValue(Columns.Paf, Nothing)
                ElseIf value And _hasVal Is Nothing Then
                    ' Fills a null PAF with zero; an existing value is kept.
                    SetColumnValue(Columns.Paf, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the DataConclusao ID.
        ''' </summary>
        <XmlAttribute("DataConclusao")> _
        Public Property DataConclusao() As DateTime
            Get
                ' A null DataConclusao reads as 1 January 1900, not DateTime.MinValue. Because
                ' 1900-01-01 could also be a stored date, check DataConclusaoHasValue rather than
                ' comparing against that date.
                Dim _result As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataConclusao)
                If _result Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                End If
                Return _result
            End Get
            Set(ByVal value As DateTime)
                ' Stores the given date; DateTime cannot be null here, so the column only becomes
                ' null through DataConclusaoHasValue.
                SetColumnValue(Columns.DataConclusao, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for DataConclusao, excluded from XML, so a null is serialized as the 1900
        ''' date.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataConclusaoHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.DataConclusao) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _hasVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataConclusao)
                If Not value Then
                    SetColumnValue(Columns.DataConclusao, Nothing)
                ElseIf value And _hasVal Is Nothing Then
                    ' True on a null column stores the same 1900-01-01 the getter already
                    ' substitutes, so the value that is read does not change while the flag flips
                    ' from False to True.
                    SetColumnValue(Columns.DataConclusao, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the DataDiploma ID.
        ''' </summary>
        <XmlAttribute("DataDiploma")> _
        Public Property DataDiploma() As DateTime
            Get
                ' A null DataDiploma reads as 1 January 1900, the same substitute as
                ' DataConclusao.
                Dim _result As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataDiploma)
                If _result Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                End If
                Return _result
            End Get
            Set(ByVal value As DateTime)
                ' Stores the given date as-is.
                SetColumnValue(Columns.DataDiploma, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for DataDiploma, excluded from XML output.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataDiplomaHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.DataDiploma) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _hasVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataDiploma)
                If Not value Then
                    SetColumnValue(Columns.DataDiploma, Nothing)
                ElseIf value And _hasVal Is Nothing Then
                    ' Fills a null DataDiploma with 1 January 1900; an existing date is kept.
                    SetColumnValue(Columns.DataDiploma, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the MediaSociocultural ID.
        ''' </summary>
        <XmlAttribute("MediaSociocultural")> _
        Public Property MediaSociocultural() As Double
            Get
                ' A null MediaSociocultural reads as 0.0, so an empty average and a zero average
                ' look alike without the HasValue check.
                Dim _result As Double? = GetColumnValue(Of Double?)(Columns.MediaSociocultural)
                If _result Is Nothing Then
                    Return (Nothing)
                End If
                Return _result
            End Get
            Set(ByVal value As Double)
                ' Stores the given Double unchanged; no rounding or range check is applied.
                SetColumnValue(Columns.MediaSociocultural, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for MediaSociocultural, excluded from XML output.
        ''' </summary>
        <XmlIgnore()> _
        Public Property MediaSocioculturalHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.MediaSociocultural) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _hasVal As Double? = GetColumnValue(Of Double?)(Columns.MediaSociocultural)
                If Not value Then
                    SetColumnValue(Columns.MediaSociocultural, Nothing)
                ElseIf value And _hasVal Is Nothing Then
                    ' Fills a null MediaSociocultural with zero; an existing value is kept.
                    SetColumnValue(Columns.MediaSociocultural, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the MediaCientifica ID.
        ''' </summary>
        <XmlAttribute("MediaCientifica")> _
        Public Property MediaCientifica() As Double
            Get
                ' A null MediaCientifica reads as 0.0.
                Dim _result As Double? = GetColumnValue(Of Double?)(Columns.MediaCientifica)
                If _result Is Nothing Then
                    Return (Nothing)
                End If
                Return _result
            End Get
            Set(ByVal value As Double)
                ' Stores the given Double unchanged.
                SetColumnValue(Columns.MediaCientifica, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for MediaCientifica, excluded from XML output.
        ''' </summary>
        <XmlIgnore()> _
        Public Property MediaCientificaHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.MediaCientifica) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _hasVal As Double? = GetColumnValue(Of Double?)(Columns.MediaCientifica)
                If Not value Then
                    SetColumnValue(Columns.MediaCientifica, Nothing)
                ElseIf value And _hasVal Is Nothing Then
                    ' Fills a null MediaCientifica with zero; an existing value is kept.
                    SetColumnValue(Columns.MediaCientifica, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the MediaTecnologica ID.
        ''' </summary>
        <XmlAttribute("MediaTecnologica")> _
        Public Property MediaTecnologica() As Double
            Get
                ' A null MediaTecnologica reads as 0.0.
                Dim _result As Double? = GetColumnValue(Of Double?)(Columns.MediaTecnologica)
                If _result Is Nothing Then
                    Return (Nothing)
                End If
                Return _result
            End Get
            Set(ByVal value As Double)
                ' Stores the given Double unchanged.
                SetColumnValue(Columns.MediaTecnologica, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for MediaTecnologica, excluded from XML output.
        ''' </summary>
        <XmlIgnore()> _
        Public Property MediaTecnologicaHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.MediaTecnologica) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _hasVal As Double? = GetColumnValue(Of Double?)(Columns.MediaTecnologica)
                If Not value Then
                    SetColumnValue(Columns.MediaTecnologica, Nothing)
                ElseIf value And _hasVal Is Nothing Then
                    ' Fills a null MediaTecnologica with zero; an existing value is kept.
                    SetColumnValue(Columns.MediaTecnologica, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the CreatedOn ID.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A null CreatedOn reads as 1 January 1900.
                Dim _result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If _result Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                End If
                Return _result
            End Get
            Set(ByVal value As DateTime)
                ' This class sets CreatedOn only from caller values, such as the Insert and Update
                ' arguments.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for CreatedOn, excluded from XML output.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _hasVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And _hasVal Is Nothing Then
                    ' Fills a null CreatedOn with 1 January 1900; an existing date is kept.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the CreatedBy ID.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Text column declared with at most 50 characters; no substitute value applies.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                ' Passes the value through without trimming it to the declared 50 characters.
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the ModifiedOn ID.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' A null ModifiedOn reads as 1 January 1900.
                Dim _result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If _result Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                End If
                Return _result
            End Get
            Set(ByVal value As DateTime)
                ' Set from caller values, such as the Update argument; this property does not
                ' stamp the current time itself.
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for ModifiedOn, excluded from XML output.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _hasVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And _hasVal Is Nothing Then
                    ' Fills a null ModifiedOn with 1 January 1900; an existing date is kept.
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the ModifiedBy ID.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' Text column declared with at most 50 characters.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                ' Passes the value through without trimming it to the declared 50 characters.
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the Livro ID.
        ''' </summary>
        <XmlAttribute("Livro")> _
        Public Property Livro() As String
            Get
                ' Text column declared with 255 characters.
                Return GetColumnValue(Of String)(Columns.Livro)
            End Get
            Set(ByVal value As String)
                ' Values longer than the declared 255 characters are not trimmed here.
                SetColumnValue(Columns.Livro, value)
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the Folha ID.
        ''' </summary>
        <XmlAttribute("Folha")> _
        Public Property Folha() As String
            Get
                ' Text column declared with 255 characters.
                Return GetColumnValue(Of String)(Columns.Folha)
            End Get
            Set(ByVal value As String)
                ' Values longer than the declared 255 characters are not trimmed here.
                SetColumnValue(Columns.Folha, value)
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the NumeroDocumentoDiploma ID.
        ''' </summary>
        <XmlAttribute("NumeroDocumentoDiploma")> _
        Public Property NumeroDocumentoDiploma() As String
            Get
                ' Text column declared with 255 characters, at position 19.
                Return GetColumnValue(Of String)(Columns.NumeroDocumentoDiploma)
            End Get
            Set(ByVal value As String)
                ' Values longer than the declared 255 characters are not trimmed here.
                SetColumnValue(Columns.NumeroDocumentoDiploma, value)
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the CodigoDocumentoDiploma ID.
        ''' </summary>
        <XmlAttribute("CodigoDocumentoDiploma")> _
        Public Property CodigoDocumentoDiploma() As String
            Get
                ' Text column declared with 255 characters, at position 20.
                Return GetColumnValue(Of String)(Columns.CodigoDocumentoDiploma)
            End Get
            Set(ByVal value As String)
                ' Values longer than the declared 255 characters are not trimmed here.
                SetColumnValue(Columns.CodigoDocumentoDiploma, value)
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the PasseJovemDiploma ID.
        ''' </summary>
        <XmlAttribute("PasseJovemDiploma")> _
        Public Property PasseJovemDiploma() As String
            Get
                ' Text column declared with 4000 characters.
                Return GetColumnValue(Of String)(Columns.PasseJovemDiploma)
            End Get
            Set(ByVal value As String)
                ' Values longer than the declared 4000 characters are not trimmed here.
                SetColumnValue(Columns.PasseJovemDiploma, value)
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the NumeroDocumentoCertificado ID.
        ''' </summary>
        <XmlAttribute("NumeroDocumentoCertificado")> _
        Public Property NumeroDocumentoCertificado() As String
            Get
                ' Certificate counterpart of NumeroDocumentoDiploma, declared with 255 characters.
                Return GetColumnValue(Of String)(Columns.NumeroDocumentoCertificado)
            End Get
            Set(ByVal value As String)
                ' Values longer than the declared 255 characters are not trimmed here.
                SetColumnValue(Columns.NumeroDocumentoCertificado, value)
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the CodigoDocumentoCertificado ID.
        ''' </summary>
        <XmlAttribute("CodigoDocumentoCertificado")> _
        Public Property CodigoDocumentoCertificado() As String
            Get
                ' Certificate counterpart of CodigoDocumentoDiploma, declared with 255 characters.
                Return GetColumnValue(Of String)(Columns.CodigoDocumentoCertificado)
            End Get
            Set(ByVal value As String)
                ' Values longer than the declared 255 characters are not trimmed here.
                SetColumnValue(Columns.CodigoDocumentoCertificado, value)
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the PasseJovemCertificado ID.
        ''' </summary>
        <XmlAttribute("PasseJovemCertificado")> _
        Public Property PasseJovemCertificado() As String
            Get
                ' Certificate counterpart of PasseJovemDiploma, declared with 4000 characters.
                Return GetColumnValue(Of String)(Columns.PasseJovemCertificado)
            End Get
            Set(ByVal value As String)
                ' Values longer than the declared 4000 characters are not trimmed here.
                SetColumnValue(Columns.PasseJovemCertificado, value)
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the AreaExperienciasDesenvolvidasPIT ID.
        ''' </summary>
        <XmlAttribute("AreaExperienciasDesenvolvidasPIT")> _
        Public Property AreaExperienciasDesenvolvidasPIT() As String
            Get
                ' The only text column declared with no fixed length (-1 in the schema).
                Return GetColumnValue(Of String)(Columns.AreaExperienciasDesenvolvidasPIT)
            End Get
            Set(ByVal value As String)
                ' Passes the value straight to the column.
                SetColumnValue(Columns.AreaExperienciasDesenvolvidasPIT, value)
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the LinkCertificado ID.
        ''' </summary>
        <XmlAttribute("LinkCertificado")> _
        Public Property LinkCertificado() As String
            Get
                ' Text column declared with 4000 characters.
                Return GetColumnValue(Of String)(Columns.LinkCertificado)
            End Get
            Set(ByVal value As String)
                ' Values longer than the declared 4000 characters are not trimmed here.
                SetColumnValue(Columns.LinkCertificado, value)
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the LinkDiploma ID.
        ''' </summary>
        <XmlAttribute("LinkDiploma")> _
        Public Property LinkDiploma() As String
            Get
                ' Text column declared with 4000 characters.
                Return GetColumnValue(Of String)(Columns.LinkDiploma)
            End Get
            Set(ByVal value As String)
                ' Values longer than the declared 4000 characters are not trimmed here.
                SetColumnValue(Columns.LinkDiploma, value)
            End Set
        End Property

        ''' <summary>
        ''' Sets and retrieves the CertificadoDiplomaDL54 ID.
        ''' </summary>
        <XmlAttribute("CertificadoDiplomaDL54")> _
        Public Property CertificadoDiplomaDL54() As Boolean
            Get
                ' A null CertificadoDiplomaDL54 reads as False, so CertificadoDiplomaDL54HasValue
                ' is needed to tell a stored False from no value.
                Dim _result As Boolean? = GetColumnValue(Of Boolean?)(Columns.CertificadoDiplomaDL54)
                If _result Is Nothing Then
                    Return False
                End If
                Return _result
            End Get
            Set(ByVal value As Boolean)
                ' Stores True or False; null cannot be written through this setter.
                SetColumnValue(Columns.CertificadoDiplomaDL54, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for CertificadoDiplomaDL54, excluded from XML, so a null serializes as
        ''' False.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CertificadoDiplomaDL54HasValue() As Boolean
            Get
                If GetColumnValue(Of Boolean?)(Columns.CertificadoDiplomaDL54) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _hasVal As Boolean? = GetColumnValue(Of Boolean?)(Columns.CertificadoDiplomaDL54)
                If Not value Then
                    SetColumnValue(Columns.CertificadoDiplomaDL54, Nothing)
                ElseIf value And _hasVal Is Nothing Then
                    ' True on a null column writes False, so the property still reads False while
                    ' the flag turns True.
                    SetColumnValue(Columns.CertificadoDiplomaDL54, False)
                End If
            End Set
        End Property

#Region "Methods"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Aluno As Integer, ByVal varFk_NivelEnsino As Integer, ByVal varFk_Curso As Integer, ByVal varCurso As String, ByVal varRegistoManual As Boolean, ByVal varEct As Double, ByVal varPaf As Double, ByVal varDataConclusao As DateTime, ByVal varDataDiploma As DateTime, ByVal varMediaSociocultural As Double, ByVal varMediaCientifica As Double, ByVal varMediaTecnologica As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varLivro As String, ByVal varFolha As String, ByVal varNumeroDocumentoDiploma As String, ByVal varCodigoDocumentoDiploma As String, ByVal varPasseJovemDiploma As String, ByVal varNumeroDocumentoCertificado As String, ByVal varCodigoDocumentoCertificado As String, ByVal varPasseJovemCertificado As String, ByVal varAreaExperienciasDesenvolvidasPIT As String, ByVal varLinkCertificado As String, ByVal varLinkDiploma As String, ByVal varCertificadoDiplomaDL54 As Boolean)
            ' New() marks the instance new, so the Save at the end inserts a row. The key is left
            ' unset because the schema marks it auto-increment.
            Dim item As New HabilitacoesCEFTipo4eCFC()

            ' Every assignment goes through the property setters, so each value-typed column
            ' receives a real value and none can be saved as null by this method; for example,
            ' varFk_Aluno = 0 saves 0, not null. Only the string arguments can leave a column
            ' null, by being Nothing.
            item.Fk_Aluno = varFk_Aluno

            item.Fk_NivelEnsino = varFk_NivelEnsino

            item.Fk_Curso = varFk_Curso

            item.Curso = varCurso

            item.RegistoManual = varRegistoManual

            item.Ect = varEct

            item.Paf = varPaf

            ' Dates are stored as given; passing 1 January 1900 writes that date rather than null,
            ' even though the getter uses the same date for null.
            item.DataConclusao = varDataConclusao

            item.DataDiploma = varDataDiploma

            item.MediaSociocultural = varMediaSociocultural

            item.MediaCientifica = varMediaCientifica

            item.MediaTecnologica = varMediaTecnologica

            ' The audit columns also come from the arguments, so the caller supplies CreatedOn,
            ' CreatedBy, ModifiedOn and ModifiedBy.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.Livro = varLivro

            item.Folha = varFolha

            item.NumeroDocumentoDiploma = varNumeroDocumentoDiploma

            item.CodigoDocumentoDiploma = varCodigoDocumentoDiploma

            item.PasseJovemDiploma = varPasseJovemDiploma

            item.NumeroDocumentoCertificado = varNumeroDocumentoCertificado

            item.CodigoDocumentoCertificado = varCodigoDocumentoCertificado

            item.PasseJovemCertificado = varPasseJovemCertificado

            item.AreaExperienciasDesenvolvidasPIT = varAreaExperienciasDesenvolvidasPIT

            item.LinkCertificado = varLinkCertificado

            item.LinkDiploma = varLinkDiploma

            ' This is the last column assignment; all 28 non-key columns are set before Save.
            item.CertificadoDiplomaDL54 = varCertificadoDiplomaDL54
            ' Inside a web request, the user name comes from the request's user; outside one, as
            ' in a service or test, it comes from the thread's current principal. Either name is
            ' passed to Save.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_HabilitacoesCEFTipo4eCFC As Integer, ByVal varFk_Aluno As Integer, ByVal varFk_NivelEnsino As Integer, ByVal varFk_Curso As Integer, ByVal varCurso As String, ByVal varRegistoManual As Boolean, ByVal varEct As Double, ByVal varPaf As Double, ByVal varDataConclusao As DateTime, ByVal varDataDiploma As DateTime, ByVal varMediaSociocultural As Double, ByVal varMediaCientifica As Double, ByVal varMediaTecnologica As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varLivro As String, ByVal varFolha As String, ByVal varNumeroDocumentoDiploma As String, ByVal varCodigoDocumentoDiploma As String, ByVal varPasseJovemDiploma As String, ByVal varNumeroDocumentoCertificado As String, ByVal varCodigoDocumentoCertificado As String, ByVal varPasseJovemCertificado As String, ByVal varAreaExperienciasDesenvolvidasPIT As String, ByVal varLinkCertificado As String, ByVal varLinkDiploma As String, ByVal varCertificadoDiplomaDL54 As Boolean)
            ' Builds a fresh instance instead of loading the existing row, so every column is
            ' overwritten with the arguments, including CreatedOn and CreatedBy. To keep a value,
            ' the caller must pass the row's current value for it.
            Dim item As New HabilitacoesCEFTipo4eCFC()

            ' The key argument picks which row Save updates.
            item.Pk_HabilitacoesCEFTipo4eCFC = varPk_HabilitacoesCEFTipo4eCFC

            item.Fk_Aluno = varFk_Aluno

            item.Fk_NivelEnsino = varFk_NivelEnsino

            item.Fk_Curso = varFk_Curso

            item.Curso = varCurso

            ' As with Insert, the setters cannot write null, so a value-typed column that was null
            ' in the database becomes 0, False or the given date after Update.
            item.RegistoManual = varRegistoManual

            item.Ect = varEct

            item.Paf = varPaf

            item.DataConclusao = varDataConclusao

            item.DataDiploma = varDataDiploma

            item.MediaSociocultural = varMediaSociocultural

            item.MediaCientifica = varMediaCientifica

            item.MediaTecnologica = varMediaTecnologica

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.Livro = varLivro

            item.Folha = varFolha

            item.NumeroDocumentoDiploma = varNumeroDocumentoDiploma

            item.CodigoDocumentoDiploma = varCodigoDocumentoDiploma

            item.PasseJovemDiploma = varPasseJovemDiploma

            item.NumeroDocumentoCertificado = varNumeroDocumentoCertificado

            item.CodigoDocumentoCertificado = varCodigoDocumentoCertificado

            item.PasseJovemCertificado = varPasseJovemCertificado

            item.AreaExperienciasDesenvolvidasPIT = varAreaExperienciasDesenvolvidasPIT

            item.LinkCertificado = varLinkCertificado

            item.LinkDiploma = varLinkDiploma

            item.CertificadoDiplomaDL54 = varCertificadoDiplomaDL54
            ' New() marked the instance as new. Clearing IsNew here makes Save update the row with
            ' this key instead of inserting a new one, so this line must run before Save.
            item.IsNew = False
            ' The user name is chosen the same way as in Insert: the web request's user if there
            ' is one, otherwise the thread's current principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Fetches the column by position, so the result is correct only while the key remains the
        ''' first column added in GetTableSchema. Reading Schema also builds it on first use.
        ''' </summary>
        Public Shared ReadOnly Property Pk_HabilitacoesCEFTipo4eCFCColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                ' Position 1, matching the FK_Aluno block, the second one added.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_NivelEnsinoColumn() As TableSchema.TableColumn
            Get
                ' Position 2, matching the FK_NivelEnsino block.
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_CursoColumn() As TableSchema.TableColumn
            Get
                ' Position 3, matching the FK_Curso block.
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CursoColumn() As TableSchema.TableColumn
            Get
                ' Position 4, matching the Curso block.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
            Get
                ' Position 5, matching the RegistoManual block.
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property EctColumn() As TableSchema.TableColumn
            Get
                ' Position 6, matching the ECT block.
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property PafColumn() As TableSchema.TableColumn
            Get
                ' Position 7, matching the PAF block.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property DataConclusaoColumn() As TableSchema.TableColumn
            Get
                ' Position 8, matching the DataConclusao block.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property DataDiplomaColumn() As TableSchema.TableColumn
            Get
                ' Position 9, matching the DataDiploma block.
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property MediaSocioculturalColumn() As TableSchema.TableColumn
            Get
                ' Position 10, the first of the three Media columns.
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property MediaCientificaColumn() As TableSchema.TableColumn
            Get
                ' Position 11, matching the MediaCientifica block.
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property MediaTecnologicaColumn() As TableSchema.TableColumn
            Get
                ' Position 12, matching the MediaTecnologica block.
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Position 13, the first of the four audit columns.
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                ' Position 14, matching the CreatedBy block.
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                ' Position 15, matching the ModifiedOn block.
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Position 16, matching the ModifiedBy block.
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property LivroColumn() As TableSchema.TableColumn
            Get
                ' Position 17, matching the Livro block.
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property FolhaColumn() As TableSchema.TableColumn
            Get
                ' Position 18, matching the Folha block.
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroDocumentoDiplomaColumn() As TableSchema.TableColumn
            Get
                ' Position 19, matching the NumeroDocumentoDiploma block.
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property CodigoDocumentoDiplomaColumn() As TableSchema.TableColumn
            Get
                ' Position 20, matching the CodigoDocumentoDiploma block.
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property PasseJovemDiplomaColumn() As TableSchema.TableColumn
            Get
                ' Position 21, matching the PasseJovemDiploma block.
                Return Schema.Columns(21)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroDocumentoCertificadoColumn() As TableSchema.TableColumn
            Get
                ' Position 22, matching the NumeroDocumentoCertificado block.
                Return Schema.Columns(22)
            End Get
        End Property

        Public Shared ReadOnly Property CodigoDocumentoCertificadoColumn() As TableSchema.TableColumn
            Get
                ' Position 23, matching the CodigoDocumentoCertificado block.
                Return Schema.Columns(23)
            End Get
        End Property

        Public Shared ReadOnly Property PasseJovemCertificadoColumn() As TableSchema.TableColumn
            Get
                ' Position 24, matching the PasseJovemCertificado block.
                Return Schema.Columns(24)
            End Get
        End Property

        Public Shared ReadOnly Property AreaExperienciasDesenvolvidasPITColumn() As TableSchema.TableColumn
            Get
                ' Position 25, matching the AreaExperienciasDesenvolvidasPIT block.
                Return Schema.Columns(25)
            End Get
        End Property

        Public Shared ReadOnly Property LinkCertificadoColumn() As TableSchema.TableColumn
            Get
                ' Position 26, matching the LinkCertificado block.
                Return Schema.Columns(26)
            End Get
        End Property

        Public Shared ReadOnly Property LinkDiplomaColumn() As TableSchema.TableColumn
            Get
                ' Position 27, matching the LinkDiploma block.
                Return Schema.Columns(27)
            End Get
        End Property

        Public Shared ReadOnly Property CertificadoDiplomaDL54Column() As TableSchema.TableColumn
            Get
                ' Position 28, the last index; the schema holds 29 columns, so there is no index
                ' 29.
                Return Schema.Columns(28)
            End Get
        End Property


#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the column-name strings that every property accessor passes to GetColumnValue and
        ''' SetColumnValue. Each value must equal the ColumnName given in GetTableSchema, including
        ''' the case differences from the field names.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member; this field meets
            ''' that rule, since every other member is Shared.
            ''' </summary>
            Public x As Integer
            ''' <summary>
            ''' The string keeps the upper-case "PK_" of the database column, while the field is
            ''' spelled Pk_.
            ''' </summary>
            Public Shared Pk_HabilitacoesCEFTipo4eCFC As String = "PK_HabilitacoesCEFTipo4eCFC"
            ''' <summary>
            ''' "FK_" is upper-case in the string and Fk_ in the field name.
            ''' </summary>
            Public Shared Fk_Aluno As String = "FK_Aluno"
            ''' <summary>
            ''' Same upper-case "FK_" spelling as FK_Aluno.
            ''' </summary>
            Public Shared Fk_NivelEnsino As String = "FK_NivelEnsino"
            ''' <summary>
            ''' Same upper-case "FK_" spelling as FK_Aluno.
            ''' </summary>
            Public Shared Fk_Curso As String = "FK_Curso"
            Public Shared Curso As String = "Curso"
            Public Shared RegistoManual As String = "RegistoManual"
            ''' <summary>
            ''' The field is Ect but the string is "ECT", matching the schema.
            ''' </summary>
            Public Shared Ect As String = "ECT"
            ''' <summary>
            ''' The field is Paf but the string is "PAF", matching the schema.
            ''' </summary>
            Public Shared Paf As String = "PAF"
            Public Shared DataConclusao As String = "DataConclusao"
            Public Shared DataDiploma As String = "DataDiploma"
            Public Shared MediaSociocultural As String = "MediaSociocultural"
            Public Shared MediaCientifica As String = "MediaCientifica"
            Public Shared MediaTecnologica As String = "MediaTecnologica"
            ''' <summary>
            ''' From here on, each field name matches its string exactly.
            ''' </summary>
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared Livro As String = "Livro"
            Public Shared Folha As String = "Folha"
            Public Shared NumeroDocumentoDiploma As String = "NumeroDocumentoDiploma"
            Public Shared CodigoDocumentoDiploma As String = "CodigoDocumentoDiploma"
            Public Shared PasseJovemDiploma As String = "PasseJovemDiploma"
            Public Shared NumeroDocumentoCertificado As String = "NumeroDocumentoCertificado"
            Public Shared CodigoDocumentoCertificado As String = "CodigoDocumentoCertificado"
            Public Shared PasseJovemCertificado As String = "PasseJovemCertificado"
            Public Shared AreaExperienciasDesenvolvidasPIT As String = "AreaExperienciasDesenvolvidasPIT"
            Public Shared LinkCertificado As String = "LinkCertificado"
            Public Shared LinkDiploma As String = "LinkDiploma"
            ''' <summary>
            ''' Last name, for schema position 28.
            ''' </summary>
            Public Shared CertificadoDiplomaDL54 As String = "CertificadoDiplomaDL54"
        End Structure

#End Region
    End Class
End Namespace
